''' <summary>
''' The item families of each company (TABLA_FAMILIAS_ITEMS): code, description, the two tax
''' activities, the sales and purchases ledger accounts, the cost account and whether items of the
''' family bear the 5329 VAT perception.
''' </summary>
Public Class oTABLA_FAMILIAS_ITEMS

    ''' <summary>With the names of the ledger accounts and the code of the cost account, as the list shows them.</summary>
    Public Const SQL As String = "SELECT TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT, TABLA_FAMILIAS_ITEMS.CODIGO, TABLA_FAMILIAS_ITEMS.DESCRIPCION, TABLA_FAMILIAS_ITEMS.CODIGO_ACTIVIDAD1, TABLA_FAMILIAS_ITEMS.CODIGO_ACTIVIDAD2, TABLA_FAMILIAS_ITEMS.CODIGO_IMPUTACION_VENTAS, CV.DESCRIPCION AS DESCRIPCION_IMPUTACION_VENTAS, TABLA_FAMILIAS_ITEMS.CODIGO_IMPUTACION_COMPRAS, CC.DESCRIPCION AS DESCRIPCION_IMPUTACION_COMPRAS, TABLA_FAMILIAS_ITEMS.REGISTRO_CUENTA_COSTO, TABLA_CUENTAS_COSTOS.CODIGO AS CODIGO_CUENTA_COSTO, TABLA_FAMILIAS_ITEMS.PERCEPCION_5329, TABLA_FAMILIAS_ITEMS.F_ALTA, TABLA_FAMILIAS_ITEMS.F_MODI, TABLA_FAMILIAS_ITEMS.USUARIO, LTRIM(STR(TABLA_FAMILIAS_ITEMS.CODIGO)) + ' ' + ISNULL(TABLA_FAMILIAS_ITEMS.DESCRIPCION, '') AS TEXTO_BUSCAR FROM TABLA_FAMILIAS_ITEMS LEFT JOIN TABLA_CUENTAS_CONTABLES CV ON CV.REGISTRO_CUIT = TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT AND CV.CODIGO = TABLA_FAMILIAS_ITEMS.CODIGO_IMPUTACION_VENTAS LEFT JOIN TABLA_CUENTAS_CONTABLES CC ON CC.REGISTRO_CUIT = TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT AND CC.CODIGO = TABLA_FAMILIAS_ITEMS.CODIGO_IMPUTACION_COMPRAS LEFT JOIN TABLA_CUENTAS_COSTOS ON TABLA_CUENTAS_COSTOS.REGISTRO = TABLA_FAMILIAS_ITEMS.REGISTRO_CUENTA_COSTO"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' PERCEPCION_5329 is NOT NULL with default 0. The cost account is kept as its REGISTRO,
        ' which the SQL constant joins on TABLA_CUENTAS_COSTOS.REGISTRO. The two ledger accounts
        ' are kept as codes and joined by company and code in TABLA_CUENTAS_CONTABLES.
        mDatosSQL.CREAR(trs, "CREATE TABLE TABLA_FAMILIAS_ITEMS (REGISTRO_CUIT INT NOT NULL, CODIGO INT NOT NULL, DESCRIPCION NVARCHAR(50), CODIGO_ACTIVIDAD1 NVARCHAR(10), CODIGO_ACTIVIDAD2 NVARCHAR(10), CODIGO_IMPUTACION_VENTAS NVARCHAR(14), CODIGO_IMPUTACION_COMPRAS NVARCHAR(14), REGISTRO_CUENTA_COSTO INT, PERCEPCION_5329 BIT NOT NULL DEFAULT 0, F_ALTA DATETIME, F_MODI DATETIME, USUARIO NVARCHAR(30), CONSTRAINT PK_TABLA_FAMILIAS_ITEMS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, CODIGO))")
    End Sub

    ''' <summary>
    ''' Reads one column of one family of the current company (mDB.REGISTRO_CUIT) outside any
    ''' transaction. The column name is pasted into the SQL text, so callers must pass only column
    ''' names of this table.
    ''' </summary>
    Private Shared Function CAMPO(ByVal codigo As Integer, ByVal columna As String) As Object
        Return mDatosSQL.ESCALAR(Nothing, "SELECT " & columna & " FROM TABLA_FAMILIAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo)
    End Function

    ''' <summary>A cost account of Integer.MinValue (none chosen) is stored as NULL.</summary>
    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As Integer, ByVal descripcion As String, ByVal codigo_actividad1 As String, ByVal codigo_actividad2 As String, ByVal codigo_imputacion_ventas As String, ByVal codigo_imputacion_compras As String, ByVal registro_cuenta_costo As Integer)
        ' PERCEPCION_5329 always starts as 0 here and changes only through UPDATE_PERCEPCION_5329,
        ' while F_ALTA and F_MODI get the same @FECHA. CObj is needed inside the If: without it
        ' the result type would be Integer, Nothing would become 0 rather than NULL, and
        ' Integer.MinValue would be stored as cost account 0.
        mDatosSQL.EJECUTAR(trs, "INSERT INTO TABLA_FAMILIAS_ITEMS (REGISTRO_CUIT, CODIGO, DESCRIPCION, CODIGO_ACTIVIDAD1, CODIGO_ACTIVIDAD2, CODIGO_IMPUTACION_VENTAS, CODIGO_IMPUTACION_COMPRAS, REGISTRO_CUENTA_COSTO, PERCEPCION_5329, F_ALTA, F_MODI, USUARIO) VALUES (@REGISTRO_CUIT, @CODIGO, @DESCRIPCION, @A1, @A2, @IV, @IC, @RCC, 0, @FECHA, @FECHA, @USUARIO)",
                                "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo, "@DESCRIPCION", descripcion, "@A1", codigo_actividad1, "@A2", codigo_actividad2, "@IV", codigo_imputacion_ventas, "@IC", codigo_imputacion_compras,
                                "@RCC", If(registro_cuenta_costo = Integer.MinValue, Nothing, CObj(registro_cuenta_costo)), "@FECHA", Date.Now, "@USUARIO", mDB.USUARIO)
    End Sub

    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As Integer, ByVal descripcion As String, ByVal codigo_actividad1 As String, ByVal codigo_actividad2 As String, ByVal codigo_imputacion_ventas As String, ByVal codigo_imputacion_compras As String, ByVal registro_cuenta_costo As Integer)
        ' Rewrites every editable column but leaves F_ALTA and PERCEPCION_5329 as they are. The
        ' cost account follows the same rule as INSERT, so Integer.MinValue becomes NULL.
        mDatosSQL.EJECUTAR(trs, "UPDATE TABLA_FAMILIAS_ITEMS SET DESCRIPCION = @DESCRIPCION, CODIGO_ACTIVIDAD1 = @A1, CODIGO_ACTIVIDAD2 = @A2, CODIGO_IMPUTACION_VENTAS = @IV, CODIGO_IMPUTACION_COMPRAS = @IC, REGISTRO_CUENTA_COSTO = @RCC, F_MODI = @FECHA, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO",
                                "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo, "@DESCRIPCION", descripcion, "@A1", codigo_actividad1, "@A2", codigo_actividad2, "@IV", codigo_imputacion_ventas, "@IC", codigo_imputacion_compras,
                                "@RCC", If(registro_cuenta_costo = Integer.MinValue, Nothing, CObj(registro_cuenta_costo)), "@FECHA", Date.Now, "@USUARIO", mDB.USUARIO)
    End Sub

    Public Shared Sub UPDATE_PERCEPCION_5329(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As Integer, ByVal percepcion_5329 As Boolean)
        ' Touches only the flag and F_MODI; unlike UPDATE, it leaves USUARIO as it was.
        mDatosSQL.EJECUTAR(trs, "UPDATE TABLA_FAMILIAS_ITEMS SET PERCEPCION_5329 = @P, F_MODI = @FECHA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO",
                                "@P", percepcion_5329, "@FECHA", Date.Now, "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo)
    End Sub

    Public Shared Sub DELETE(ByVal codigo As Integer)
        ' Runs with no transaction and removes only the family row of the current company.
        mDatosSQL.EJECUTAR(Nothing, "DELETE FROM TABLA_FAMILIAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo)
    End Sub

    Public Shared Function EXISTE(ByVal codigo As Integer) As Boolean
        ' CODIGO is a NOT NULL key column, so only a DBNull.Value answer from CAMPO counts as a
        ' missing family, and any other answer means it exists.
        Return CAMPO(codigo, "CODIGO") IsNot DBNull.Value
    End Function

    ''' <summary>Families of the current company.</summary>
    Public Shared Function SELECT_COUNT() As Integer
        ' COUNT(*) yields 0 rather than NULL when the company has no families, and A_ENTERO turns
        ' the result into an Integer.
        Return mDatosSQL.A_ENTERO(mDatosSQL.ESCALAR(Nothing, "SELECT COUNT(*) FROM TABLA_FAMILIAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT))
    End Function

    Public Shared Function SELECT_DESCRIPCION(ByVal codigo As Integer) As String
        Return mDatosSQL.A_TEXTO(CAMPO(codigo, "DESCRIPCION"))
    End Function

    Public Shared Function SELECT_CODIGO_ACTIVIDAD1(ByVal codigo As Integer) As String
        ' Gives the first tax activity code as text; CODIGO_ACTIVIDAD2 is stored beside it in the
        ' same row.
        Return mDatosSQL.A_TEXTO(CAMPO(codigo, "CODIGO_ACTIVIDAD1"))
    End Function

    Public Shared Function SELECT_CODIGO_IMPUTACION_COMPRAS(ByVal codigo As Integer) As String
        ' Gives the purchases ledger account code, the same code the SQL constant joins to
        ' TABLA_CUENTAS_CONTABLES by company to fetch its description.
        Return mDatosSQL.A_TEXTO(CAMPO(codigo, "CODIGO_IMPUTACION_COMPRAS"))
    End Function

End Class
