' Lookup tables TIPOS_* that carry columns of their own (AFIP codes, rates, signs, URLs).

''' <summary>Identity document types (TIPOS_DOCUMENTO) with the AFIP code each is reported with, and whether a supplier may be identified by it.</summary>
Public Class oTIPOS_DOCUMENTO

    ''' <summary>
    ''' Each row is TIPO, DESCRIPCION, TIPO_AFIP and ADMITE_PROVEEDOR, and INICIALIZA reads them by
    ''' position. Two rows share AFIP code 99, so the reverse lookup in SELECT_TIPO returns
    ''' whichever of those two has the lower TIPO.
    ''' </summary>
    Private Shared ReadOnly FILAS As Object(,) = {
        {TiposDocumentoENUM.CUIT, "CUIT", 80, True},
        {TiposDocumentoENUM.CUIL, "CUIL", 86, True},
        {3, "CDI", 87, False},
        {TiposDocumentoENUM.DNI, "DNI", 96, False},
        {TiposDocumentoENUM.OTROS_DOCUMENTOS, "OTROS DOCUMENTOS", 99, False},
        {TiposDocumentoENUM.SIN_IDENTIFICAR, "SIN IDENTIFICAR", 99, False}
    }

    ''' <summary>
    ''' Creates the table and seeds it in the caller's transaction, so the seeding commits or rolls
    ''' back with it. The table must exist before INICIALIZA runs. ADMITE_PROVEEDOR is NOT NULL with
    ''' default 0, so a row added without that column does not admit suppliers.
    ''' </summary>
    Public Shared Sub CREATE_TIPOS_DOCUMENTO(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_DOCUMENTO", ", TIPO_AFIP SMALLINT, ADMITE_PROVEEDOR BIT NOT NULL DEFAULT 0")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Passes every row of FILAS to INSERTAR_SI_FALTA, with its extra columns given as column name
    ''' and value pairs. It is public, so the seeding can also run on its own after the table
    ''' exists.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        For i As Integer = 0 To FILAS.GetLength(0) - 1
            ' Each value is converted to fit its column: CShort for the SMALLINT TIPO_AFIP and
            ' CBool for the BIT ADMITE_PROVEEDOR.
            mTablasTipos.INSERTAR_SI_FALTA(trs, "TIPOS_DOCUMENTO", CInt(FILAS(i, 0)), CStr(FILAS(i, 1)), "", "TIPO_AFIP", CShort(FILAS(i, 2)), "ADMITE_PROVEEDOR", CBool(FILAS(i, 3)))
        Next
    End Sub

    Public Shared Function SELECT_DESCRIPCION(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_DOCUMENTO", "DESCRIPCION", tipo)
    End Function

    ''' <summary>AFIP code of the document type; 99 (not identified) for an unknown type.</summary>
    Public Shared Function SELECT_TIPO_AFIP(ByVal tipo As Integer) As Short
        Dim v As Object = mTablasTipos.CAMPO("TIPOS_DOCUMENTO", "TIPO_AFIP", tipo)
        ' A row whose TIPO_AFIP is NULL also lands here and is reported as 99.
        If v Is DBNull.Value Then Return 99S
        Return CShort(v)
    End Function

    ''' <summary>The program's document type for an AFIP code (the lowest TIPO that has it).</summary>
    Public Shared Function SELECT_TIPO(ByVal tipo_afip As Integer) As Short
        ' Opens its own connection instead of taking a transaction, so the query runs outside any
        ' transaction the caller holds.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' MIN(TIPO) gives a single answer when several types share an AFIP code. For code 99,
            ' held by both OTROS_DOCUMENTOS and SIN_IDENTIFICAR, the one with the lower TIPO wins.
            Using cmd As New SqlClient.SqlCommand("SELECT MIN(TIPO) FROM TIPOS_DOCUMENTO WHERE TIPO_AFIP = @TIPO_AFIP", cn)
                cmd.Parameters.AddWithValue("@TIPO_AFIP", tipo_afip)
                Dim v As Object = cmd.ExecuteScalar()
                ' An aggregate over no matching rows yields one NULL, so an unknown AFIP code
                ' arrives as DBNull.Value and maps to SIN_IDENTIFICAR. The Nothing check covers a
                ' result with no row at all.
                If v Is Nothing OrElse v Is DBNull.Value Then Return CShort(TiposDocumentoENUM.SIN_IDENTIFICAR)
                Return CShort(v)
            End Using
        End Using
    End Function

End Class

''' <summary>
''' IVA conditions (TIPOS_CONDICION_IVA_CLIENTES for customers, TIPOS_CONDICION_IVA_EMPRESA for the
''' company and suppliers), with a short description for the listings. The program's codes are
''' AFIP's, so TIPO_AFIP equals TIPO.
''' </summary>
Friend Module mCondicionesIva

    ''' <summary>
    ''' Rows are TIPO, DESCRIPCION and DESCRIPCION_CORTA, and the first column is written as both
    ''' TIPO and TIPO_AFIP. The codes skip 11, 12 and 14, so a number between 1 and 15 need not have
    ''' a row.
    ''' </summary>
    Friend ReadOnly FILAS As Object(,) = {
        {1, "IVA RESPONSABLE INSCRIPTO", "RI"},
        {2, "IVA RESPONSABLE NO INSCRIPTO", "RNI"},
        {3, "IVA NO RESPONSABLE", "NR"},
        {4, "IVA SUJETO EXENTO", "EX"},
        {5, "CONSUMIDOR FINAL", "CF"},
        {6, "RESPONSABLE MONOTRIBUTO", "MT"},
        {7, "SUJETO NO CATEGORIZADO", "SNC"},
        {8, "PROVEEDOR DEL EXTERIOR", "PE"},
        {9, "CLIENTE DEL EXTERIOR", "CE"},
        {10, "IVA LIBERADO - LEY 19.640", "LIB"},
        {13, "MONOTRIBUTISTA SOCIAL", "MS"},
        {15, "IVA NO ALCANZADO", "NA"}
    }

    ''' <summary>
    ''' Both condition tables use these extra columns, so the customer and company tables have the
    ''' same shape and one INICIALIZA can seed either.
    ''' </summary>
    Friend Const COLUMNAS As String = ", TIPO_AFIP SMALLINT, DESCRIPCION_CORTA NVARCHAR(10)"

    ''' <summary>
    ''' Seeds whichever table is named, using FILAS(i, 0) for both the key and TIPO_AFIP, so both
    ''' condition tables receive identical rows.
    ''' </summary>
    Friend Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String)
        For i As Integer = 0 To FILAS.GetLength(0) - 1
            mTablasTipos.INSERTAR_SI_FALTA(trs, tabla, CInt(FILAS(i, 0)), CStr(FILAS(i, 1)), "", "TIPO_AFIP", CShort(FILAS(i, 0)), "DESCRIPCION_CORTA", CStr(FILAS(i, 2)))
        Next
    End Sub

End Module

Public Class oTIPOS_CONDICION_IVA_CLIENTE

    ''' <summary>The table as the program's statements name it.</summary>
    Private Const TABLA As String = "TIPOS_CONDICION_IVA_CLIENTES"

    ''' <summary>
    ''' Creates the customer table with the shared columns and then seeds it from mCondicionesIva.
    ''' This class has no INICIALIZA of its own, so reseeding goes through
    ''' mCondicionesIva.INICIALIZA with TABLA.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, TABLA, mCondicionesIva.COLUMNAS, "INT")
        mCondicionesIva.INICIALIZA(trs, TABLA)
    End Sub

    Public Shared Function SELECT_DESCRIPCION(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO(TABLA, "DESCRIPCION", tipo)
    End Function

    ''' <summary>
    ''' DESCRIPCION_CORTA holds the short code from the third column of mCondicionesIva.FILAS, for
    ''' example "RI" for TIPO 1.
    ''' </summary>
    Public Shared Function SELECT_DESCRIPCION_CORTA(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO(TABLA, "DESCRIPCION_CORTA", tipo)
    End Function

    ''' <summary>AFIP code of the customer's IVA condition; 0 for an unknown condition.</summary>
    Public Shared Function SELECT_TIPO_AFIP(ByVal tipo As Integer) As Short
        Dim v As Object = mTablasTipos.CAMPO(TABLA, "TIPO_AFIP", tipo)
        ' A NULL TIPO_AFIP is also reported as 0, a code that no seeded condition uses.
        If v Is DBNull.Value Then Return 0S
        Return CShort(v)
    End Function

End Class

Public Class oTIPOS_CONDICION_IVA_EMPRESA

    ''' <summary>
    ''' Builds the same columns and rows as the customer table, under the company table's name.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_CONDICION_IVA_EMPRESA", mCondicionesIva.COLUMNAS, "INT")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Public so the company table can be reseeded on its own; it delegates to the shared module
    ''' with this class's table name.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mCondicionesIva.INICIALIZA(trs, "TIPOS_CONDICION_IVA_EMPRESA")
    End Sub

    Public Shared Function SELECT_DESCRIPCION(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_CONDICION_IVA_EMPRESA", "DESCRIPCION", tipo)
    End Function

End Class

''' <summary>IVA rates (TIPOS_PORCENTAJE_IVA): the percentage and the AFIP rate code of each.</summary>
Public Class oTIPOS_PORCENTAJE_IVA

    ''' <summary>
    ''' Rows are TIPO, DESCRIPCION, PORCENTAJE and TIPO_AFIP. Four rows have a 0 percentage, so
    ''' PORCENTAJE alone cannot tell zero-rated, exempt and non-taxed lines apart. TIPO_AFIP
    ''' separates them, except IVA_0 and RNI_EXIMIDO_0_PORCIENTO, which share AFIP code 3.
    ''' </summary>
    Private Shared ReadOnly FILAS As Object(,) = {
        {TiposPorcentajeIvaENUM.IVA_0, "0 %", 0.0R, 3},
        {TiposPorcentajeIvaENUM.IVA_10_5, "10,5 %", 10.5R, 4},
        {TiposPorcentajeIvaENUM.IVA_21, "21 %", 21.0R, 5},
        {TiposPorcentajeIvaENUM.IVA_27, "27 %", 27.0R, 6},
        {TiposPorcentajeIvaENUM.IVA_5, "5 %", 5.0R, 8},
        {TiposPorcentajeIvaENUM.IVA_EXENTO, "EXENTO", 0.0R, 2},
        {TiposPorcentajeIvaENUM.IVA_NO_GRAVADO, "NO GRAVADO", 0.0R, 1},
        {TiposPorcentajeIvaENUM.RNI_EXIMIDO_0_PORCIENTO, "RNI EXIMIDO 0 %", 0.0R, 3},
        {TiposPorcentajeIvaENUM.IVA_2_5, "2,5 %", 2.5R, 9}
    }

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' PORCENTAJE is a REAL, a single-precision column, which is why values are converted with
        ' CSng on both write and read.
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_PORCENTAJE_IVA", ", PORCENTAJE REAL NOT NULL DEFAULT 0, TIPO_AFIP SMALLINT", "TINYINT")
        INICIALIZA(trs)
    End Sub

    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        For i As Integer = 0 To FILAS.GetLength(0) - 1
            ' The Double literals in FILAS are narrowed to Single to fit the REAL column. Every
            ' listed rate, including 10.5 and 2.5, is exact in Single.
            mTablasTipos.INSERTAR_SI_FALTA(trs, "TIPOS_PORCENTAJE_IVA", CInt(FILAS(i, 0)), CStr(FILAS(i, 1)), "", "PORCENTAJE", CSng(FILAS(i, 2)), "TIPO_AFIP", CShort(FILAS(i, 3)))
        Next
    End Sub

    Public Shared Function SELECT_DESCRIPCION(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_PORCENTAJE_IVA", "DESCRIPCION", tipo)
    End Function

    ''' <summary>The rate in percent (21 for 21 %); 0 for an unknown type.</summary>
    Public Shared Function SELECT_PORCENTAJE(ByVal tipo As Integer) As Single
        Dim v As Object = mTablasTipos.CAMPO("TIPOS_PORCENTAJE_IVA", "PORCENTAJE", tipo)
        ' A NULL or missing row also gives 0, the same value as the zero-rated and exempt types,
        ' so the result alone does not show whether the type exists.
        If v Is DBNull.Value Then Return 0.0F
        Return CSng(v)
    End Function

    Public Shared Function SELECT_TIPO_AFIP(ByVal tipo As Integer) As Short
        Dim v As Object = mTablasTipos.CAMPO("TIPOS_PORCENTAJE_IVA", "TIPO_AFIP", tipo)
        ' An unknown type or a NULL code gives 0, which no seeded row uses.
        If v Is DBNull.Value Then Return 0S
        Return CShort(v)
    End Function

    ''' <summary>The program's rate type for an AFIP rate code (the lowest TIPO that has it).</summary>
    Public Shared Function SELECT_TIPO(ByVal tipo_afip As Integer) As Byte
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' MIN(TIPO) settles the shared AFIP code 3: the lookup returns whichever of IVA_0 and
            ' RNI_EXIMIDO_0_PORCIENTO has the lower TIPO.
            Using cmd As New SqlClient.SqlCommand("SELECT MIN(TIPO) FROM TIPOS_PORCENTAJE_IVA WHERE TIPO_AFIP = @TIPO_AFIP", cn)
                cmd.Parameters.AddWithValue("@TIPO_AFIP", tipo_afip)
                Dim v As Object = cmd.ExecuteScalar()
                ' An unmatched AFIP code yields a NULL aggregate and returns 0.
                If v Is Nothing OrElse v Is DBNull.Value Then Return 0
                Return CByte(v)
            End Using
        End Using
    End Function

End Class

''' <summary>
''' Currencies (TIPOS_MONEDA): sign, AFIP code and the exchange rates (COTIZACION as loaded in
''' treasury with its date, COTIZACION_VENTAS as AFIP last reported it). The local currency's rate is 1.
''' </summary>
Public Class oTIPOS_MONEDA

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' COTIZACION defaults to 1 and COTIZACION_VENTAS to 0, and both are NOT NULL.
        ' FECHA_COTIZACION starts as NULL, which SELECT_FECHA_COTIZACION turns into Date.MinValue.
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_MONEDA", ", SIGNO NVARCHAR(5), CODIGO_AFIP NVARCHAR(3), COTIZACION MONEY NOT NULL DEFAULT 1, FECHA_COTIZACION DATETIME, COTIZACION_VENTAS MONEY NOT NULL DEFAULT 0")
        mTablasTipos.INSERTAR_SI_FALTA(trs, "TIPOS_MONEDA", TiposMonedaENUM.PESOS, "PESOS", "", "SIGNO", "$", "CODIGO_AFIP", "PES", "COTIZACION", 1D, "COTIZACION_VENTAS", 1D)
        ' Pesos get 1 for both rates. Dollars start with a treasury rate of 1 and a sales rate of
        ' 0 until UPDATE_COTIZACION and UPDATE_COTIZACION_VENTAS store real values.
        mTablasTipos.INSERTAR_SI_FALTA(trs, "TIPOS_MONEDA", TiposMonedaENUM.DOLARES, "DOLARES", "", "SIGNO", "U$S", "CODIGO_AFIP", "DOL", "COTIZACION", 1D, "COTIZACION_VENTAS", 0D)
    End Sub

    Public Shared Function SELECT_DESCRIPCION(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_MONEDA", "DESCRIPCION", tipo)
    End Function

    Public Shared Function SELECT_SIGNO(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_MONEDA", "SIGNO", tipo)
    End Function

    Public Shared Function SELECT_CODIGO_AFIP(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_MONEDA", "CODIGO_AFIP", tipo)
    End Function

    ''' <summary>Treasury rate of the currency; 1 for the local currency or an unknown one.</summary>
    Public Shared Function SELECT_COTIZACION(ByVal tipo As Integer) As Decimal
        ' The local currency returns before any query, so whatever its row's COTIZACION holds is
        ' never read here.
        If tipo = mVariablesGlobales.MONEDA_LOCAL Then Return 1D
        Dim v As Object = mTablasTipos.CAMPO("TIPOS_MONEDA", "COTIZACION", tipo)
        ' A currency with no row or a NULL rate is treated as rate 1, at par with the local
        ' currency.
        If v Is DBNull.Value Then Return 1D
        Return CDec(v)
    End Function

    ''' <summary>Date of the treasury rate; Date.MinValue when never loaded.</summary>
    Public Shared Function SELECT_FECHA_COTIZACION(ByVal tipo As Integer) As Date
        Dim v As Object = mTablasTipos.CAMPO("TIPOS_MONEDA", "FECHA_COTIZACION", tipo)
        If v Is DBNull.Value Then Return Date.MinValue
        Return CDate(v)
    End Function

    ''' <summary>
    ''' Runs one statement on a new connection with no transaction, so each update commits on its
    ''' own. The affected-row count is discarded, so an unknown TIPO changes nothing and raises no
    ''' error.
    ''' </summary>
    Private Shared Sub ACTUALIZAR(ByVal consulta As String, ByVal ParamArray parametros() As SqlClient.SqlParameter)
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand(consulta, cn)
                cmd.Parameters.AddRange(parametros)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Writes the rate and its date in one statement, so the stored rate and date change together.
    ''' </summary>
    Public Shared Sub UPDATE_COTIZACION(ByVal tipo As Integer, ByVal fecha_cotizacion As Date, ByVal cotizacion As Decimal)
        ACTUALIZAR("UPDATE TIPOS_MONEDA SET COTIZACION = @COTIZACION, FECHA_COTIZACION = @FECHA WHERE TIPO = @TIPO",
                   New SqlClient.SqlParameter("@COTIZACION", cotizacion), New SqlClient.SqlParameter("@FECHA", fecha_cotizacion), New SqlClient.SqlParameter("@TIPO", tipo))
    End Sub

    ''' <summary>
    ''' Changes only COTIZACION_VENTAS and leaves the treasury rate and FECHA_COTIZACION as they
    ''' were.
    ''' </summary>
    Public Shared Sub UPDATE_COTIZACION_VENTAS(ByVal tipo As Integer, ByVal cotizacion As Decimal)
        ACTUALIZAR("UPDATE TIPOS_MONEDA SET COTIZACION_VENTAS = @COTIZACION WHERE TIPO = @TIPO",
                   New SqlClient.SqlParameter("@COTIZACION", cotizacion), New SqlClient.SqlParameter("@TIPO", tipo))
    End Sub

End Class

''' <summary>Months of the year (TIPOS_MES), 1 ENERO to 12 DICIEMBRE.</summary>
Public Class oTIPOS_MES

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_MES")
        Dim meses() As String = {"ENERO", "FEBRERO", "MARZO", "ABRIL", "MAYO", "JUNIO", "JULIO", "AGOSTO", "SEPTIEMBRE", "OCTUBRE", "NOVIEMBRE", "DICIEMBRE"}
        ' TIPO is i + 1, so the twelve rows are keyed 1 to 12, the same numbering as Date.Month.
        For i As Integer = 0 To 11
            mTablasTipos.INSERTAR_SI_FALTA(trs, "TIPOS_MES", i + 1, meses(i), "")
        Next
    End Sub

    Public Shared Function SELECT_DESCRIPCION(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_MES", "DESCRIPCION", tipo)
    End Function

End Class

''' <summary>
''' Provinces (TIPOS_PROVINCIA): the program's CODIGO, the IIBB multilateral-agreement jurisdiction code
''' (901-924; the code reads 914 as Misiones), the NOMBRE and the AFIP province code (the one the taxpayer
''' register answers with).
''' </summary>
Public Class oTIPOS_PROVINCIA

    ''' <summary>
    ''' Rows are CODIGO, NOMBRE and CODIGO_AFIP, listed in AFIP-code order. Every CODIGO from 901 to
    ''' 924 appears exactly once, and AFIP code 15 has no row.
    ''' </summary>
    Private Shared ReadOnly FILAS As Object(,) = {
        {901, "CIUDAD AUTONOMA DE BUENOS AIRES", 0}, {902, "BUENOS AIRES", 1}, {903, "CATAMARCA", 2}, {904, "CORDOBA", 3},
        {905, "CORRIENTES", 4}, {908, "ENTRE RIOS", 5}, {910, "JUJUY", 6}, {913, "MENDOZA", 7}, {912, "LA RIOJA", 8},
        {917, "SALTA", 9}, {918, "SAN JUAN", 10}, {919, "SAN LUIS", 11}, {921, "SANTA FE", 12}, {922, "SANTIAGO DEL ESTERO", 13},
        {924, "TUCUMAN", 14}, {906, "CHACO", 16}, {907, "CHUBUT", 17}, {909, "FORMOSA", 18}, {914, "MISIONES", 19},
        {915, "NEUQUEN", 20}, {911, "LA PAMPA", 21}, {916, "RIO NEGRO", 22}, {920, "SANTA CRUZ", 23}, {923, "TIERRA DEL FUEGO", 24}
    }

    ''' <summary>
    ''' Builds its own table instead of calling CREATE_TABLA because the key is CODIGO and the text
    ''' column is NOMBRE. The rows go in with plain INSERTs rather than the insert-if-missing
    ''' helper, so this runs only against a database that lacks the table.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        Using cmd As New SqlClient.SqlCommand("CREATE TABLE TIPOS_PROVINCIA (CODIGO SMALLINT NOT NULL, NOMBRE NVARCHAR(50), CODIGO_AFIP SMALLINT, CONSTRAINT PK_TIPOS_PROVINCIA PRIMARY KEY CLUSTERED (CODIGO))", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        For i As Integer = 0 To FILAS.GetLength(0) - 1
            ' Every command is bound to trs.Connection and trs, so the table and its rows commit
            ' or roll back with the caller's transaction.
            Using cmd As New SqlClient.SqlCommand("INSERT INTO TIPOS_PROVINCIA (CODIGO, NOMBRE, CODIGO_AFIP) VALUES (@CODIGO, @NOMBRE, @CODIGO_AFIP)", trs.Connection, trs)
                cmd.Parameters.AddWithValue("@CODIGO", CShort(FILAS(i, 0)))
                cmd.Parameters.AddWithValue("@NOMBRE", CStr(FILAS(i, 1)))
                cmd.Parameters.AddWithValue("@CODIGO_AFIP", CShort(FILAS(i, 2)))
                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub

    Private Shared Function ESCALAR(ByVal consulta As String, ByVal valor As Integer) As Object
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand(consulta, cn)
                cmd.Parameters.AddWithValue("@VALOR", valor)
                Dim v As Object = cmd.ExecuteScalar()
                If v Is Nothing Then Return DBNull.Value
                Return v
            End Using
        End Using
    End Function

    Public Shared Function SELECT_NOMBRE(ByVal codigo As Integer) As String
        Dim v As Object = ESCALAR("SELECT NOMBRE FROM TIPOS_PROVINCIA WHERE CODIGO = @VALOR", codigo)
        ' An unknown code gives an empty name.
        Return If(v Is DBNull.Value, "", CStr(v))
    End Function

    ''' <summary>AFIP code of the province; -1 for an unknown one.</summary>
    Public Shared Function SELECT_CODIGO_AFIP(ByVal codigo As Integer) As Short
        Dim v As Object = ESCALAR("SELECT CODIGO_AFIP FROM TIPOS_PROVINCIA WHERE CODIGO = @VALOR", codigo)
        ' An unknown province is marked with -1 rather than 0 because 0 is a real AFIP code, the
        ' one CIUDAD AUTONOMA DE BUENOS AIRES carries.
        Return If(v Is DBNull.Value, -1S, CShort(v))
    End Function

    ''' <summary>The program's province code for an AFIP province code; 0 for an unknown one.</summary>
    Public Shared Function SELECT_CODIGO(ByVal codigo_afip As Integer) As Short
        ' Reverse lookup: AFIP code 19 gives CODIGO 914. The seeded AFIP codes are unique, so one
        ' row matches. An unknown code gives 0, which lies outside the 901 to 924 range of seeded
        ' codes.
        Dim v As Object = ESCALAR("SELECT CODIGO FROM TIPOS_PROVINCIA WHERE CODIGO_AFIP = @VALOR", codigo_afip)
        Return If(v Is DBNull.Value, 0S, CShort(v))
    End Function

End Class

''' <summary>Units of measure (TIPOS_UNIDAD_MEDIDA), coded as AFIP codes them.</summary>
Public Class oTIPOS_UNIDAD_MEDIDA

    ''' <summary>
    ''' The codes have gaps (6, 10, 12 and others are absent), so EXISTE is the way to confirm a
    ''' code has a row.
    ''' </summary>
    Private Shared ReadOnly FILAS As Object(,) = {
        {1, "KILOGRAMOS"}, {2, "METROS"}, {3, "METROS CUADRADOS"}, {4, "METROS CUBICOS"}, {5, "LITROS"},
        {7, "UNIDADES"}, {8, "PARES"}, {9, "DOCENAS"}, {11, "MILLARES"}, {14, "GRAMOS"}, {15, "MILIMETROS"},
        {17, "CENTIMETROS"}, {29, "TONELADAS"}, {47, "MILILITROS"}, {98, "OTRAS UNIDADES"}
    }

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_UNIDAD_MEDIDA")
        For i As Integer = 0 To FILAS.GetLength(0) - 1
            mTablasTipos.INSERTAR_SI_FALTA(trs, "TIPOS_UNIDAD_MEDIDA", CInt(FILAS(i, 0)), CStr(FILAS(i, 1)), "")
        Next
    End Sub

    Public Shared Function EXISTE(ByVal tipo As Integer) As Boolean
        Return mTablasTipos.EXISTE("TIPOS_UNIDAD_MEDIDA", tipo)
    End Function

    Public Shared Function SELECT_DESCRIPCION(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_UNIDAD_MEDIDA", "DESCRIPCION", tipo)
    End Function

End Class

''' <summary>
''' The tax authority's web service environments (TIPOS_WEBSERVICES) with the address of each
''' service. A company chooses one (TABLA_CUITS.FE_TIPO_WEBSERVICE); NINGUNO has no addresses.
''' The addresses are data: pointing an environment elsewhere is an UPDATE of its row.
''' </summary>
Public Class oTIPOS_WEBSERVICES

    ''' <summary>
    ''' Rows are TIPO, DESCRIPCION and the four addresses in the order URLWSAAWSDL, URLWSFEV1,
    ''' URLWSFECRED, URLWSPADRONA5. NINGUNO holds empty strings in all four.
    ''' </summary>
    Private Shared ReadOnly FILAS As Object(,) = {
        {TiposWebServicesEnum.NINGUNO, "NINGUNO", "", "", "", ""},
        {1, "HOMOLOGACION", "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?wsdl", "https://wswhomo.afip.gov.ar/wsfev1/service.asmx", "https://fwshomo.afip.gov.ar/wsfecred/FECredService", "https://awshomo.afip.gov.ar/sr-padron/webservices/personaServiceA5"},
        {2, "PRODUCCION", "https://wsaa.afip.gov.ar/ws/services/LoginCms?wsdl", "https://servicios1.afip.gov.ar/wsfev1/service.asmx", "https://serviciosjava.afip.gob.ar/wsfecred/FECredService", "https://aws.afip.gov.ar/sr-padron/webservices/personaServiceA5"}
    }

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_WEBSERVICES", ", URLWSAAWSDL NVARCHAR(255), URLWSFEV1 NVARCHAR(255), URLWSFECRED NVARCHAR(255), URLWSPADRONA5 NVARCHAR(255)")
        INICIALIZA(trs)
    End Sub

    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        For i As Integer = 0 To FILAS.GetLength(0) - 1
            ' The address cells are passed as they are in FILAS, without the CInt and CStr
            ' conversions applied to the key and description.
            mTablasTipos.INSERTAR_SI_FALTA(trs, "TIPOS_WEBSERVICES", CInt(FILAS(i, 0)), CStr(FILAS(i, 1)), "", "URLWSAAWSDL", FILAS(i, 2), "URLWSFEV1", FILAS(i, 3), "URLWSFECRED", FILAS(i, 4), "URLWSPADRONA5", FILAS(i, 5))
        Next
    End Sub

    ''' <summary>
    ''' Each of the four getters reads one address column for the environment in TIPO; NINGUNO
    ''' yields an empty string from every one of them.
    ''' </summary>
    Public Shared Function SELECT_URLWSAAWSDL(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_WEBSERVICES", "URLWSAAWSDL", tipo)
    End Function

    Public Shared Function SELECT_URLWSFEV1(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_WEBSERVICES", "URLWSFEV1", tipo)
    End Function

    Public Shared Function SELECT_URLWSFECRED(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_WEBSERVICES", "URLWSFECRED", tipo)
    End Function

    Public Shared Function SELECT_URLWSPADRONA5(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_WEBSERVICES", "URLWSPADRONA5", tipo)
    End Function

End Class

''' <summary>Kinds of taxes on sales (TIPOS_IMPUESTO) with the AFIP tribute code each is reported with.</summary>
Public Class oTIPOS_IMPUESTO

    ''' <summary>
    ''' Rows are TIPO, DESCRIPCION and TIPO_TRIBUTO_AFIP. IMPUESTOS_INTERNOS and INTERNOS_FIJOS both
    ''' report as tribute 4. OTROS is 99, the same code an unknown kind falls back to.
    ''' </summary>
    Private Shared ReadOnly FILAS As Object(,) = {
        {TiposImpuestosENUM.IMPUESTOS_INTERNOS, "IMPUESTOS INTERNOS", 4},
        {TiposImpuestosENUM.IMPUESTOS_PERCEP_RETEN, "PERCEPCION DE IVA", 6},
        {TiposImpuestosENUM.IMPUESTOS_PERCEP_IIBB, "PERCEPCION DE INGRESOS BRUTOS", 7},
        {TiposImpuestosENUM.IMPUESTOS_MUNICIPALES, "IMPUESTOS MUNICIPALES", 8},
        {TiposImpuestosENUM.IMPUESTOS_OTROS, "OTROS TRIBUTOS", 99},
        {TiposImpuestosENUM.OtrosImpuestosNacionales, "IMPUESTOS NACIONALES", 1},
        {TiposImpuestosENUM.INTERNOS_FIJOS, "IMPUESTOS INTERNOS FIJOS", 4}
    }

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_IMPUESTO", ", TIPO_TRIBUTO_AFIP SMALLINT")
        INICIALIZA(trs)
    End Sub

    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        For i As Integer = 0 To FILAS.GetLength(0) - 1
            mTablasTipos.INSERTAR_SI_FALTA(trs, "TIPOS_IMPUESTO", CInt(FILAS(i, 0)), CStr(FILAS(i, 1)), "", "TIPO_TRIBUTO_AFIP", CShort(FILAS(i, 2)))
        Next
    End Sub

    ''' <summary>AFIP tribute code of the tax kind; 99 (other tributes) for an unknown kind.</summary>
    Public Shared Function SELECT_TIPO_TRIBUTO_AFIP(ByVal tipo As Integer) As Short
        Dim v As Object = mTablasTipos.CAMPO("TIPOS_IMPUESTO", "TIPO_TRIBUTO_AFIP", tipo)
        ' A missing row or NULL code also reports as 99, so it goes out the same way as OTROS
        ' TRIBUTOS.
        If v Is DBNull.Value Then Return 99S
        Return CShort(v)
    End Function

End Class

''' <summary>
''' Fiscal printer models (TIPOS_IMPRESORA_FISCAL), by brand (MARCA) and model (MODELO) as the
''' station's printer picker lists them. The type code ranges are those of the fiscal driver: 100
''' to 199 HASAR, 200 to 299 HASAR second generation, 300 to 399 EPSON.
''' </summary>
Public Class oTIPOS_IMPRESORA_FISCAL

    ''' <summary>
    ''' Rows are TIPO, DESCRIPCION, MODELO and MARCA, in that column order. INICIALIZA passes column
    ''' 3 as MARCA and column 2 as MODELO, so swapping columns here swaps brand and model. Each
    ''' seeded TIPO (150, 250, 350) sits inside its brand's range.
    ''' </summary>
    Private Shared ReadOnly FILAS As Object(,) = {
        {150, "HASAR", "HASAR", "HASAR"},
        {250, "HASAR SEGUNDA GENERACION", "HASAR 2G", "HASAR"},
        {350, "EPSON", "EPSON", "EPSON"}
    }

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_IMPRESORA_FISCAL", ", MARCA NVARCHAR(50), MODELO NVARCHAR(50)")
        INICIALIZA(trs)
    End Sub

    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        For i As Integer = 0 To FILAS.GetLength(0) - 1
            mTablasTipos.INSERTAR_SI_FALTA(trs, "TIPOS_IMPRESORA_FISCAL", CInt(FILAS(i, 0)), CStr(FILAS(i, 1)), "", "MARCA", CStr(FILAS(i, 3)), "MODELO", CStr(FILAS(i, 2)))
        Next
    End Sub

    Public Shared Function EXISTE(ByVal tipo As Integer) As Boolean
        Return mTablasTipos.EXISTE("TIPOS_IMPRESORA_FISCAL", tipo)
    End Function

    Public Shared Function SELECT_MODELO(ByVal tipo As Integer) As String
        ' Returns the MODELO text, for example "HASAR 2G" for TIPO 250.
        Return mTablasTipos.TEXTO("TIPOS_IMPRESORA_FISCAL", "MODELO", tipo)
    End Function

End Class

''' <summary>
''' How an electronic credit invoice is collected (TIPOS_COBRANZA_FACTURA_CREDITO); VALOR is the
''' text sent to the tax authority as the invoice's optional datum.
''' </summary>
Public Class oTIPOS_COBRANZA_FACTURA_CREDITO

    ''' <summary>
    ''' Seeds two fixed rows; SELECT_VALOR then returns "SCA" for TIPO 1 and "ADC" for TIPO 2.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_COBRANZA_FACTURA_CREDITO", ", VALOR NVARCHAR(10)")
        mTablasTipos.INSERTAR_SI_FALTA(trs, "TIPOS_COBRANZA_FACTURA_CREDITO", 1, "SISTEMA DE CIRCULACION ABIERTA", "", "VALOR", "SCA")
        mTablasTipos.INSERTAR_SI_FALTA(trs, "TIPOS_COBRANZA_FACTURA_CREDITO", 2, "AGENTE DE DEPOSITO COLECTIVO", "", "VALOR", "ADC")
    End Sub

    Public Shared Function SELECT_VALOR(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_COBRANZA_FACTURA_CREDITO", "VALOR", tipo)
    End Function

End Class
