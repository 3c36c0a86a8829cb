''' <summary>
''' The program's modules (SEGURIDAD_MODULOS): one row per SISTEMA / MENU / MODULO with the actions
''' that apply to it. Permissions (SEGURIDAD_PERMISOS) are granted per group on these modules.
''' </summary>
Public Class oSEGURIDAD_MODULOS

    ''' <summary>
    ''' The SQL text in this class spells SEGURIDAD_MODULOS out instead of using this constant, so
    ''' renaming the table means changing both.
    ''' </summary>
    Public Const TABLE_NAME As String = "SEGURIDAD_MODULOS"

    ''' <summary>The modules that the program checks permissions on, with their actions
    ''' (INGRESO, AGREGAR, MODIFICAR, BORRAR, IMPRIMIR).</summary>
    Private Shared ReadOnly MODULOS As Object(,) = {
        {"BASCULA", "LISTADOS", "LISTADO DE TIQUES DE BASCULA POR MATERIA PRIMA", True, False, False, False, True},
        {"GESTION", "ARCHIVOS", "ACTIVIDADES", True, False, True, False, False},
        {"GESTION", "ARCHIVOS", "ALMACENES", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "BASCULAS", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "CAJAS", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "CENTROS DE COSTO", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "CHACRAS", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "CLASES DE ITEMS", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "CLIENTES", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "CONCEPTOS DE GASTO", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "COTIZACION DE MONEDAS", True, True, True, False, False},
        {"GESTION", "ARCHIVOS", "CUADRILLEROS", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "CUENTAS CONTABLES", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "CUENTAS DE COSTO", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "CUENTAS DE TESORERIA", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "CUITS", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "DEPARTAMENTOS DE ITEMS", True, False, False, False, False},
        {"GESTION", "ARCHIVOS", "ESTABLECER FECHA CONTABLE", True, False, False, False, False},
        {"GESTION", "ARCHIVOS", "FAMILIA DE ITEMS", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "FAMILIAS DE ITEMS", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "IMPUTACIONES CONTABLES", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "ITEMS DE STOCK", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "ITEMS DE VENTA", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "LISTAS DE FACTURACION", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "LISTAS DE PRECIOS", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "LOCALES", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "MEDIOS DE PAGO", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "OPERADORES PRODUCTOR", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "PARAMETROS", True, False, True, False, False},
        {"GESTION", "ARCHIVOS", "PERCEPCIONES MISIONES", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "PERCEPCIONES Y OTROS TRIBUTOS DE VENTA", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "PERFILES DE VENTAS", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "PROVEEDORES", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "REGIMENES DE PERCEPCION DE IVA", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "RODADOS", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "TABLA DE ESTADOS DE COMPROBANTE DE VENTA", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "TRANSPORTISTAS", True, True, True, True, False},
        {"GESTION", "ARCHIVOS", "VENDEDORES", True, True, True, True, True},
        {"GESTION", "AYUDA", "DESCARGAR ACTUALIZACION", True, False, False, False, False},
        {"GESTION", "HERRAMIENTAS", "AUDITORIA", True, False, False, False, False},
        {"GESTION", "HERRAMIENTAS", "CAMBIAR CODIGO DE ITEM", True, False, False, False, False},
        {"GESTION", "HERRAMIENTAS", "COLA DE FACTURAS", True, True, True, True, False},
        {"GESTION", "HERRAMIENTAS", "CONSULTAS AL WEB SERVICE", True, False, False, False, False},
        {"GESTION", "HERRAMIENTAS", "IMPORTAR DESDE TABLA PROVEEDOR", True, True, True, True, False},
        {"GESTION", "HERRAMIENTAS", "RECUPERACION DE CAE", True, False, False, False, False},
        {"GESTION", "HERRAMIENTAS", "REIMPUTACION GLOBAL DE CONCEPTO DE GASTOS", True, False, False, False, False},
        {"GESTION", "HERRAMIENTAS", "VENTAS CANCELADAS", True, False, False, False, False},
        {"GESTION", "LISTADOS", "CONCEPTOS COMPRADOS POR PROVEEDOR", True, False, False, False, True},
        {"GESTION", "LISTADOS", "CONCEPTOS VENDIDOS POR CLIENTE", True, False, False, False, True},
        {"GESTION", "LISTADOS", "CONTROL DE RECIBOS X POR FACTURA", True, False, False, False, True},
        {"GESTION", "LISTADOS", "DDJJ - AGENTES INGRESOS BRUTOS MISIONES", True, False, False, False, True},
        {"GESTION", "LISTADOS", "DDJJ - INGRESOS BRUTOS", True, False, False, False, True},
        {"GESTION", "LISTADOS", "DDJJ - IVA F731", True, False, False, False, True},
        {"GESTION", "LISTADOS", "DIARIO DE TESORERIA", True, False, False, False, True},
        {"GESTION", "LISTADOS", "ESTADISTICAS", True, False, False, False, False},
        {"GESTION", "LISTADOS", "FACTURAS DE COMPRA", True, False, False, False, True},
        {"GESTION", "LISTADOS", "FACTURAS DE COMPRA POR CONCEPTO", True, False, False, False, True},
        {"GESTION", "LISTADOS", "FACTURAS DE VENTA SIN REMITIR", True, False, False, False, True},
        {"GESTION", "LISTADOS", "GENERAR ARCHIVOS ITEGRA", True, False, False, False, False},
        {"GESTION", "LISTADOS", "HERRAMIENTA DE NUMERACION DE HOJAS", True, False, False, False, True},
        {"GESTION", "LISTADOS", "INGRESOS BRUTOS CONVENIO MULTILATERAL", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LIBRO DE VENTAS (SOLO MONOTRIBUTO)", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LIBRO IVA COMPRAS", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LIBRO IVA VENTAS", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE CHEQUES DE TERCEROS", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE CHEQUES PROPIOS", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE CLIENTES", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE CONCEPTOS DE GASTO", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE CUENTAS DE TESORERIA", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE FACTURAS DE VENTA", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE FACTURAS POR ITEMS DE VENTA", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE FAMILIA DE ITEMS", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE ITEMS DE VENTA", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE MATERIA PRIMA", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE MATERIA PRIMA POR PRODUCTOR", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE MOVIMIENTOS DE STOCK POR ITEMS", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE ORDENES DE PAGO", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE PEDIDOS POR APP POR ITEM DE VENTA", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE PEDIDOS SIN IMPUTACION", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE PRODUCTORES POR MATERIA PRIMA", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE PROVEEDORES", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE RECIBOS X", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE REMITOS INTERNOS POR ITEMS A VALORES DE COMPRA", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE REMITOS POR ITEMS DE VENTA", False, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE SALDOS DE CLIENTES", False, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE SALDOS DE PROVEEDORES", False, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE STOCK MAYORIZADO", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE STOCK VALORIZADO", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE TIQUES DE BASCULA - POR LIQUIDACION DE COMPRA - POR CUADRILLERO", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE TIQUES DE BASCULA AGRUPADOS", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE TIQUES DE BASCULA PARA LIQUIDAR COMPRAS", True, False, False, False, False},
        {"GESTION", "LISTADOS", "LISTADO DE TIQUES DE BASCULA POR CUADRILLERO", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE TIQUES DE BASCULA POR MATERIA PRIMA", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE VALES DE COMPRA", True, False, False, False, True},
        {"GESTION", "LISTADOS", "LISTADO DE VENCIMIENTOS DE PROVEEDORES", True, False, False, False, True},
        {"GESTION", "LISTADOS", "MAYORES DE TESORERIA", True, False, False, False, True},
        {"GESTION", "LISTADOS", "PLAN DE REQUERIMIENTO DE PRODUCTOS", True, False, False, False, True},
        {"GESTION", "LISTADOS", "PRECIOS POR LISTA DE ITEM", True, False, False, False, True},
        {"GESTION", "LISTADOS", "REMITOS DE COMPRA SIN FACTURA", True, False, False, False, True},
        {"GESTION", "LISTADOS", "REMITOS DE VENTA", True, False, False, False, True},
        {"GESTION", "LISTADOS", "REMITOS DE VENTA SIN FACTURA", True, False, False, False, True},
        {"GESTION", "LISTADOS", "RESUMEN DE CUENTA DE CLIENTES", True, False, False, False, True},
        {"GESTION", "LISTADOS", "RESUMEN DE CUENTA DE CUADRILLERO", True, False, False, False, False},
        {"GESTION", "LISTADOS", "RESUMEN DE CUENTA DE PRODUCTOR", True, False, False, False, True},
        {"GESTION", "LISTADOS", "RESUMEN DE CUENTA DE PROVEEDORES", True, False, False, False, True},
        {"GESTION", "LISTADOS", "RESUMEN DE DEUDA DE CLIENTES", True, False, False, False, True},
        {"GESTION", "LISTADOS", "RESUMEN DE DEUDA DE CUADRILLERO", True, False, False, False, False},
        {"GESTION", "LISTADOS", "RESUMEN DE DEUDA DE PROVEEDORES", True, False, False, False, True},
        {"GESTION", "MOVIMIENTOS", "ASIENTOS DE STOCK", True, True, True, True, False},
        {"GESTION", "MOVIMIENTOS", "ASIENTOS DE TESORERIA", True, True, True, True, False},
        {"GESTION", "MOVIMIENTOS", "CIERRE DE CAJA (ADMINISTRADORES)", True, True, False, True, True},
        {"GESTION", "MOVIMIENTOS", "CIERRE DE CAJA (CAJEROS)", True, True, False, False, True},
        {"GESTION", "MOVIMIENTOS", "COMPROBANTES DE COMPRA", True, True, True, True, True},
        {"GESTION", "MOVIMIENTOS", "CONCILIACION BANCARIA", True, False, True, False, True},
        {"GESTION", "MOVIMIENTOS", "FACTURACION POR LISTA", True, True, True, True, False},
        {"GESTION", "MOVIMIENTOS", "FACTURAS DE COMPRA", True, True, True, True, True},
        {"GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA", True, True, True, True, True},
        {"GESTION", "MOVIMIENTOS", "GENERAR CONTRAVALE", True, True, True, True, True},
        {"GESTION", "MOVIMIENTOS", "INFORME DE DESPERDICIOS", True, True, True, True, True},
        {"GESTION", "MOVIMIENTOS", "INFORME DE PRODUCCION", True, True, True, True, True},
        {"GESTION", "MOVIMIENTOS", "ORDENES DE PAGO", True, True, True, True, True},
        {"GESTION", "MOVIMIENTOS", "ORDENES DE PRODUCCION", True, True, True, True, True},
        {"GESTION", "MOVIMIENTOS", "PEDIDOS DE VENTA", True, True, True, True, True},
        {"GESTION", "MOVIMIENTOS", "PLANILLA DE CAJA", True, True, True, True, True},
        {"GESTION", "MOVIMIENTOS", "PRESUPUESTOS DE VENTA", True, True, True, True, True},
        {"GESTION", "MOVIMIENTOS", "PROVISION INTERNA", True, True, True, True, False},
        {"GESTION", "MOVIMIENTOS", "PROVISIONES INTERNAS", True, True, True, True, True},
        {"GESTION", "MOVIMIENTOS", "PROVISIONES RODADOS", True, True, True, True, True},
        {"GESTION", "MOVIMIENTOS", "RECEPCION DE COMPRA", True, True, True, True, False},
        {"GESTION", "MOVIMIENTOS", "RECIBOS X", True, True, True, True, True},
        {"GESTION", "MOVIMIENTOS", "REMITOS DE VENTA", True, True, True, True, True},
        {"GESTION", "MOVIMIENTOS", "TIQUES CONSUMIDOR FINAL", True, True, True, True, True},
        {"GESTION", "MOVIMIENTOS", "TURNOS DE CAJA", True, True, True, True, False},
        {"GESTION", "MOVIMIENTOS", "VALES DE COMPRA", True, True, True, True, True},
        {"GESTION", "SEGURIDAD", "ADMINISTRACION", True, False, False, False, False},
        {"GT", "ARCHIVOS", "CENTROS DE COSTO", True, True, True, True, False},
        {"GT", "ARCHIVOS", "CUENTAS DE COSTO", True, True, True, True, False}    }

    ''' <summary>
    ''' Creates the table keyed on SISTEMA, MENU and MODULO, so a second row with the same three
    ''' names is rejected. The five action columns are NOT NULL and default to 0. A module name must
    ''' fit in 100 characters, and a system or menu name in 50; the longest entry in MODULOS is well
    ''' under 100.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        Using cmd As New SqlClient.SqlCommand("CREATE TABLE SEGURIDAD_MODULOS (SISTEMA NVARCHAR(50) NOT NULL, MENU NVARCHAR(50) NOT NULL, MODULO NVARCHAR(100) NOT NULL, INGRESO BIT NOT NULL DEFAULT 0, AGREGAR BIT NOT NULL DEFAULT 0, MODIFICAR BIT NOT NULL DEFAULT 0, BORRAR BIT NOT NULL DEFAULT 0, IMPRIMIR BIT NOT NULL DEFAULT 0, CONSTRAINT PK_SEGURIDAD_MODULOS PRIMARY KEY CLUSTERED (SISTEMA, MENU, MODULO))", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' Seeding runs in the same transaction as the CREATE TABLE. If the caller rolls back after
        ' a failure while seeding, SQL Server also undoes the new table.
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Adds the program's modules that are missing and grants the SUPERVISORES group every action
    ''' of each module that it has no permission row for. An action that a module lacks is added
    ''' to the module and granted to SUPERVISORES (an existing database, by its upgrade step).
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        ' These column names are indexed in parallel with the acciones and actuales arrays and
        ' with columns 3 to 7 of MODULOS. The five orders must stay identical, or a flag would be
        ' written to the wrong column.
        Dim nombres As String() = {"INGRESO", "AGREGAR", "MODIFICAR", "BORRAR", "IMPRIMIR"}
        ' GetLength(0) is the number of rows in MODULOS. Each row is read as SISTEMA, MENU and
        ' MODULO (columns 0 to 2, the table's key) followed by the five action flags.
        For i As Integer = 0 To MODULOS.GetLength(0) - 1
            Dim sistema As String = CStr(MODULOS(i, 0))
            Dim menu As String = CStr(MODULOS(i, 1))
            Dim modulo As String = CStr(MODULOS(i, 2))
            ' Columns 3 to 7 hold boxed Booleans, so CBool only unboxes them. A non-Boolean entry
            ' added to MODULOS would be converted by CBool's rules or throw here.
            Dim ingreso As Boolean = CBool(MODULOS(i, 3))
            Dim agregar As Boolean = CBool(MODULOS(i, 4))
            Dim modificar As Boolean = CBool(MODULOS(i, 5))
            Dim borrar As Boolean = CBool(MODULOS(i, 6))
            Dim imprimir As Boolean = CBool(MODULOS(i, 7))
            ' Holds the actions that the list wants, in the same order as nombres.
            Dim acciones As Boolean() = {ingreso, agregar, modificar, borrar, imprimir}
            ' Holds the actions the database holds now. Nothing means the module has no row yet.
            Dim actuales As Boolean() = SELECT_ACCIONES(trs, sistema, menu, modulo)
            ' For a new module, the row is inserted with the listed actions. actuales is then set
            ' equal to acciones, so the promotion loop below finds nothing to change for it.
            If actuales Is Nothing Then
                INSERT(trs, sistema, menu, modulo, ingreso, agregar, modificar, borrar, imprimir)
                actuales = acciones
            End If
            ' The listed actions are written for SUPERVISORES only when EXISTE reports that the
            ' group has no permission row on this module. When it does, the group's stored values
            ' are left alone, except for newly listed actions that the loop below turns on.
            If Not oSEGURIDAD_PERMISOS.EXISTE(trs, oSEGURIDAD_GRUPOS.GRUPO_SUPERVISORES, sistema, menu, modulo) Then
                oSEGURIDAD_PERMISOS.UPDATE(trs, oSEGURIDAD_GRUPOS.GRUPO_SUPERVISORES, sistema, menu, modulo, ingreso, agregar, modificar, borrar, imprimir)
            End If
            ' Flags only go from false to true; an action the database has but the list lacks is
            ' never cleared. Example: for "CIERRE DE CAJA (CAJEROS)" the list is {True, True,
            ' False, False, True}. If the stored row is {True, True, False, False, False}, only a
            ' = 4 qualifies, and IMPRIMIR is set to 1 in both tables.
            For a As Integer = 0 To nombres.Length - 1
                If acciones(a) AndAlso Not actuales(a) Then
                    ' The module row is updated first, then the SUPERVISORES permission row,
                    ' inside the caller's transaction. Other groups' permissions are not changed,
                    ' so only supervisors receive a newly added action.
                    For Each tabla As String In {"SEGURIDAD_MODULOS", "SEGURIDAD_PERMISOS"}
                        ' A column name cannot be a SQL parameter, so it is concatenated from
                        ' nombres, a fixed local array. The GRUPO filter is appended only for
                        ' SEGURIDAD_PERMISOS, because SEGURIDAD_MODULOS has no such column in
                        ' CREATE.
                        Using cmd As New SqlClient.SqlCommand("UPDATE " & tabla & " SET " & nombres(a) & " = @VALOR WHERE SISTEMA = @SISTEMA AND MENU = @MENU AND MODULO = @MODULO" & If(tabla = "SEGURIDAD_PERMISOS", " AND GRUPO = @GRUPO", ""), trs.Connection, trs)
                            cmd.Parameters.AddWithValue("@VALOR", True)
                            cmd.Parameters.AddWithValue("@SISTEMA", sistema)
                            cmd.Parameters.AddWithValue("@MENU", menu)
                            cmd.Parameters.AddWithValue("@MODULO", modulo)
                            cmd.Parameters.AddWithValue("@GRUPO", oSEGURIDAD_GRUPOS.GRUPO_SUPERVISORES)
                            cmd.ExecuteNonQuery()
                        End Using
                    Next
                End If
            Next
        Next
    End Sub

    ''' <summary>The module's INGRESO, AGREGAR, MODIFICAR, BORRAR and IMPRIMIR; Nothing when it is not there.</summary>
    Private Shared Function SELECT_ACCIONES(ByVal trs As SqlClient.SqlTransaction, ByVal sistema As String, ByVal menu As String, ByVal modulo As String) As Boolean()
        ' The primary key makes this match at most one row.
        Using cmd As New SqlClient.SqlCommand("SELECT INGRESO, AGREGAR, MODIFICAR, BORRAR, IMPRIMIR FROM SEGURIDAD_MODULOS WHERE SISTEMA = @SISTEMA AND MENU = @MENU AND MODULO = @MODULO", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@SISTEMA", sistema)
            cmd.Parameters.AddWithValue("@MENU", menu)
            cmd.Parameters.AddWithValue("@MODULO", modulo)
            Using rdr As SqlClient.SqlDataReader = cmd.ExecuteReader()
                ' Returning Nothing signals INICIALIZA that the module is missing and must be
                ' inserted.
                If Not rdr.Read() Then Return Nothing
                ' Reads the five columns in the order of nombres, treating a NULL as False.
                ' ToArray forces every read while the reader is still open. A deferred query
                ' returned without it would run after the Using blocks had closed the reader.
                Return Enumerable.Range(0, 5).Select(Function(c) Not rdr.IsDBNull(c) AndAlso CBool(rdr(c))).ToArray()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Opens its own connection outside any transaction, for callers that have none. It therefore
    ''' cannot see rows that another open transaction has inserted but not committed.
    ''' </summary>
    Public Shared Function EXISTE(ByVal sistema As String, ByVal menu As String, ByVal modulo As String) As Boolean
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Return CONTAR(New SqlClient.SqlCommand(), cn, Nothing, sistema, menu, modulo) > 0
        End Using
    End Function

    ''' <summary>
    ''' Runs on the caller's connection and transaction, so it sees rows added earlier in that
    ''' transaction, such as those inserted by INICIALIZA.
    ''' </summary>
    Friend Shared Function EXISTE(ByVal trs As SqlClient.SqlTransaction, ByVal sistema As String, ByVal menu As String, ByVal modulo As String) As Boolean
        Return CONTAR(New SqlClient.SqlCommand(), trs.Connection, trs, sistema, menu, modulo) > 0
    End Function

    ''' <summary>
    ''' Takes ownership of cmd and disposes it on return, so callers pass a fresh command and do not
    ''' reuse it. trs may be Nothing when cn has no transaction. Because of the primary key, the
    ''' count is 0 or 1.
    ''' </summary>
    Private Shared Function CONTAR(ByVal cmd As SqlClient.SqlCommand, ByVal cn As SqlClient.SqlConnection, ByVal trs As SqlClient.SqlTransaction, ByVal sistema As String, ByVal menu As String, ByVal modulo As String) As Integer
        Using cmd
            cmd.Connection = cn
            cmd.Transaction = trs
            cmd.CommandText = "SELECT COUNT(*) FROM SEGURIDAD_MODULOS WHERE SISTEMA = @SISTEMA AND MENU = @MENU AND MODULO = @MODULO"
            cmd.Parameters.AddWithValue("@SISTEMA", sistema)
            cmd.Parameters.AddWithValue("@MENU", menu)
            cmd.Parameters.AddWithValue("@MODULO", modulo)
            ' COUNT(*) always returns one row, so ExecuteScalar never yields Nothing here and CInt
            ' cannot fail on an empty result.
            Return CInt(cmd.ExecuteScalar())
        End Using
    End Function

    ''' <summary>
    ''' A plain insert: if the module already exists, the primary key makes it throw. INICIALIZA
    ''' checks for the row first, and UPDATE calls this only after its own update matched nothing.
    ''' </summary>
    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal sistema As String, ByVal menu As String, ByVal modulo As String, ByVal ingreso As Boolean, ByVal agregar As Boolean, ByVal modificar As Boolean, ByVal borrar As Boolean, ByVal imprimir As Boolean)
        Using cmd As New SqlClient.SqlCommand("INSERT INTO SEGURIDAD_MODULOS (SISTEMA, MENU, MODULO, INGRESO, AGREGAR, MODIFICAR, BORRAR, IMPRIMIR) VALUES (@SISTEMA, @MENU, @MODULO, @INGRESO, @AGREGAR, @MODIFICAR, @BORRAR, @IMPRIMIR)", trs.Connection, trs)
            PARAMETROS(cmd, sistema, menu, modulo, ingreso, agregar, modificar, borrar, imprimir)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Sets the actions of a module; a module not there yet is added.</summary>
    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal sistema As String, ByVal menu As String, ByVal modulo As String, ByVal ingreso As Boolean, ByVal agregar As Boolean, ByVal modificar As Boolean, ByVal borrar As Boolean, ByVal imprimir As Boolean)
        ' Holds the number of rows the UPDATE changed, 0 or 1 because of the key. Zero means the
        ' module is missing.
        Dim filas As Integer
        Using cmd As New SqlClient.SqlCommand("UPDATE SEGURIDAD_MODULOS SET INGRESO = @INGRESO, AGREGAR = @AGREGAR, MODIFICAR = @MODIFICAR, BORRAR = @BORRAR, IMPRIMIR = @IMPRIMIR WHERE SISTEMA = @SISTEMA AND MENU = @MENU AND MODULO = @MODULO", trs.Connection, trs)
            PARAMETROS(cmd, sistema, menu, modulo, ingreso, agregar, modificar, borrar, imprimir)
            filas = cmd.ExecuteNonQuery()
        End Using
        ' Turns the update into an upsert, so callers need not check for the module first. Only
        ' SEGURIDAD_MODULOS is written; no group's permissions change here.
        If filas = 0 Then INSERT(trs, sistema, menu, modulo, ingreso, agregar, modificar, borrar, imprimir)
    End Sub

    ''' <summary>Renames a module, together with the permissions granted on it.</summary>
    Public Shared Sub UPDATE_MODULO(ByVal trs As SqlClient.SqlTransaction, ByVal sistema As String, ByVal menu As String, ByVal modulo As String, ByVal modulo_nuevo As String)
        ' Renames the module row first and then every group's permission rows, in the caller's
        ' transaction. If a module named modulo_nuevo already exists under the same SISTEMA and
        ' MENU, the first UPDATE breaks the primary key and throws before the permissions are
        ' touched. INICIALIZA adds back any name still listed in MODULOS, so a renamed module's
        ' old name must also leave that list.
        For Each tabla As String In {"SEGURIDAD_MODULOS", "SEGURIDAD_PERMISOS"}
            Using cmd As New SqlClient.SqlCommand("UPDATE " & tabla & " SET MODULO = @MODULO_NUEVO WHERE SISTEMA = @SISTEMA AND MENU = @MENU AND MODULO = @MODULO", trs.Connection, trs)
                cmd.Parameters.AddWithValue("@MODULO_NUEVO", modulo_nuevo)
                cmd.Parameters.AddWithValue("@SISTEMA", sistema)
                cmd.Parameters.AddWithValue("@MENU", menu)
                cmd.Parameters.AddWithValue("@MODULO", modulo)
                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub

    ''' <summary>
    ''' Removes only the module row; rows in SEGURIDAD_PERMISOS are not touched here. A module still
    ''' listed in MODULOS is inserted again the next time INICIALIZA runs.
    ''' </summary>
    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal sistema As String, ByVal menu As String, ByVal modulo As String)
        Using cmd As New SqlClient.SqlCommand("DELETE FROM SEGURIDAD_MODULOS WHERE SISTEMA = @SISTEMA AND MENU = @MENU AND MODULO = @MODULO", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@SISTEMA", sistema)
            cmd.Parameters.AddWithValue("@MENU", menu)
            cmd.Parameters.AddWithValue("@MODULO", modulo)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' The parameter names match the placeholders used by both INSERT and UPDATE. A caller's
    ''' command text must use these exact eight names.
    ''' </summary>
    Friend Shared Sub PARAMETROS(ByVal cmd As SqlClient.SqlCommand, ByVal sistema As String, ByVal menu As String, ByVal modulo As String, ByVal ingreso As Boolean, ByVal agregar As Boolean, ByVal modificar As Boolean, ByVal borrar As Boolean, ByVal imprimir As Boolean)
        cmd.Parameters.AddWithValue("@SISTEMA", sistema)
        cmd.Parameters.AddWithValue("@MENU", menu)
        cmd.Parameters.AddWithValue("@MODULO", modulo)
        cmd.Parameters.AddWithValue("@INGRESO", ingreso)
        cmd.Parameters.AddWithValue("@AGREGAR", agregar)
        cmd.Parameters.AddWithValue("@MODIFICAR", modificar)
        cmd.Parameters.AddWithValue("@BORRAR", borrar)
        cmd.Parameters.AddWithValue("@IMPRIMIR", imprimir)
    End Sub

End Class
