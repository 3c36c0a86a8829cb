''' <summary>
''' The warehouses of each company (TABLA_ALMACENES): NUMERO and DESCRIPCION per REGISTRO_CUIT.
''' Stock entries (ASIENTOS_STOCK_ITEMS) name the warehouse they move.
''' </summary>
Public Class oTABLA_ALMACENES

    ''' <summary>
    ''' The query has no filter on REGISTRO_CUIT, so on its own it returns the warehouses of every
    ''' company.
    ''' </summary>
    Public Const SQL As String = "SELECT TABLA_ALMACENES.REGISTRO_CUIT, TABLA_ALMACENES.NUMERO, TABLA_ALMACENES.DESCRIPCION, TABLA_ALMACENES.F_ALTA, TABLA_ALMACENES.F_MODI, TABLA_ALMACENES.USUARIO FROM TABLA_ALMACENES"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' NUMERO is SMALLINT, which matches the Short numero taken by INSERT, DELETE, EXISTE and
        ' SELECT_DESCRIPCION.
        mDatosSQL.CREAR(trs, "CREATE TABLE TABLA_ALMACENES (REGISTRO_CUIT INT NOT NULL, NUMERO SMALLINT NOT NULL, DESCRIPCION NVARCHAR(50), F_ALTA DATETIME, F_MODI DATETIME, USUARIO NVARCHAR(30), CONSTRAINT PK_TABLA_ALMACENES PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO))")
    End Sub

    ''' <summary>Every company on file gets warehouse 1 unless it has it already.</summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        ' The INSERT below reads TABLA_CUITS. When that table is absent, the step is skipped
        ' instead of failing.
        If Not oSQLServerManagement.EXISTE_TABLA(trs, "TABLA_CUITS") Then Exit Sub
        ' A single INSERT ... SELECT runs over all companies. NOT EXISTS makes a repeat run add
        ' nothing. Example: companies 5 and 8, where 5 already has warehouse 1, so only 8 gets
        ' one.
        mDatosSQL.EJECUTAR(trs, "INSERT INTO TABLA_ALMACENES (REGISTRO_CUIT, NUMERO, DESCRIPCION, F_ALTA, F_MODI, USUARIO) SELECT TABLA_CUITS.REGISTRO, 1, @DESCRIPCION, @FECHA, @FECHA, @USUARIO FROM TABLA_CUITS WHERE NOT EXISTS (SELECT * FROM TABLA_ALMACENES A WHERE A.REGISTRO_CUIT = TABLA_CUITS.REGISTRO AND A.NUMERO = 1)",
                                "@DESCRIPCION", "ALMACEN", "@FECHA", Date.Now, "@USUARIO", mDB.USUARIO)
    End Sub

    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Short, ByVal descripcion As String)
        ' The company comes from mDB.REGISTRO_CUIT. A number that company already uses breaks
        ' PK_TABLA_ALMACENES.
        mDatosSQL.EJECUTAR(trs, "INSERT INTO TABLA_ALMACENES (REGISTRO_CUIT, NUMERO, DESCRIPCION, F_ALTA, F_MODI, USUARIO) VALUES (@REGISTRO_CUIT, @NUMERO, @DESCRIPCION, @FECHA, @FECHA, @USUARIO)",
                                "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero, "@DESCRIPCION", descripcion, "@FECHA", Date.Now, "@USUARIO", mDB.USUARIO)
    End Sub

    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Short)
        ' Only the current company's warehouse with that number is deleted.
        mDatosSQL.EJECUTAR(trs, "DELETE FROM TABLA_ALMACENES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero)
    End Sub

    Public Shared Function EXISTE(ByVal numero As Short) As Boolean
        ' True when mDatosSQL.EXISTE_FILA finds the company's row with that number.
        Return mDatosSQL.EXISTE_FILA(Nothing, "SELECT NUMERO FROM TABLA_ALMACENES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero)
    End Function

    ''' <summary>"" when the warehouse does not exist.</summary>
    Public Shared Function SELECT_DESCRIPCION(ByVal numero As Short) As String
        ' Filtered by the current company, like the other lookups here.
        Return mDatosSQL.A_TEXTO(mDatosSQL.ESCALAR(Nothing, "SELECT DESCRIPCION FROM TABLA_ALMACENES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero))
    End Function

End Class
