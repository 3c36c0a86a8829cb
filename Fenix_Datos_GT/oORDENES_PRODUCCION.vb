''' <summary>
''' The production orders (ORDENES_PRODUCCION): make CANTIDAD of item CODIGO between FECHA_INICIO
''' and FECHA_TERMINACION; numbered by REGISTRO per company. The materials the order needs, from
''' the item's structure (TABLA_ITEMS_VENTA_ESTRUCTURA), are kept in ORDENES_PRODUCCION_ITEMS. A
''' deleted order is kept marked BORRADO.
''' </summary>
Public Class oORDENES_PRODUCCION

    ''' <summary>
    ''' Lists every column of ORDENES_PRODUCCION in table order and ends at FROM with no WHERE, so
    ''' any caller must add its own filter, including the one on REGISTRO_CUIT.
    ''' </summary>
    Public Const SQL As String = "SELECT ORDENES_PRODUCCION.REGISTRO_CUIT, ORDENES_PRODUCCION.REGISTRO, ORDENES_PRODUCCION.FECHA, ORDENES_PRODUCCION.NUMERO1, ORDENES_PRODUCCION.NUMERO2, ORDENES_PRODUCCION.CODIGO, ORDENES_PRODUCCION.DESCRIPCION, ORDENES_PRODUCCION.UNIDAD_MEDIDA, ORDENES_PRODUCCION.CANTIDAD, ORDENES_PRODUCCION.CANTIDAD_PRODUCIDA, ORDENES_PRODUCCION.FECHA_INICIO, ORDENES_PRODUCCION.FECHA_TERMINACION, ORDENES_PRODUCCION.OBSERVACIONES, ORDENES_PRODUCCION.BORRADO, ORDENES_PRODUCCION.F_ALTA, ORDENES_PRODUCCION.F_MODI, ORDENES_PRODUCCION.F_BORR, ORDENES_PRODUCCION.USUARIO FROM ORDENES_PRODUCCION"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.CREAR(trs, "CREATE TABLE ORDENES_PRODUCCION (REGISTRO_CUIT INT NOT NULL, REGISTRO INT NOT NULL, FECHA DATETIME NOT NULL, NUMERO1 INT, NUMERO2 INT, CODIGO NVARCHAR(12) NOT NULL, DESCRIPCION NVARCHAR(255), UNIDAD_MEDIDA NVARCHAR(30), CANTIDAD DECIMAL(18, 4) NOT NULL DEFAULT 0, CANTIDAD_PRODUCIDA DECIMAL(18, 4) NOT NULL DEFAULT 0, FECHA_INICIO DATETIME, FECHA_TERMINACION DATETIME, OBSERVACIONES NVARCHAR(255), BORRADO BIT NOT NULL DEFAULT 0, F_ALTA DATETIME, F_MODI DATETIME, F_BORR DATETIME, USUARIO NVARCHAR(30), CONSTRAINT PK_ORDENES_PRODUCCION PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO))")
        ' ORDENES_PRODUCCION_ITEMS is created only when it is not already there, inside the same
        ' transaction as the main table.
        If Not oSQLServerManagement.EXISTE_TABLA(trs, "ORDENES_PRODUCCION_ITEMS") Then
            mDatosSQL.CREAR(trs, "CREATE TABLE ORDENES_PRODUCCION_ITEMS (REGISTRO_CUIT INT NOT NULL, REGISTRO INT NOT NULL, RENGLON SMALLINT NOT NULL, CODIGO NVARCHAR(12) NOT NULL, DESCRIPCION NVARCHAR(255), UNIDAD_MEDIDA NVARCHAR(30), CANTIDAD DECIMAL(18, 4) NOT NULL DEFAULT 0, FECHA_NECESIDAD DATETIME, CONSTRAINT PK_ORDENES_PRODUCCION_ITEMS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO, RENGLON))")
        End If
    End Sub

    ''' <summary>
    ''' Fills ds with the materials that making cantidad of the item takes: for each component of
    ''' its structure, the component's quantity per unit times cantidad, needed by fecha_inicio.
    ''' </summary>
    Public Shared Sub CALCULAR_ORDENES_PRODUCCION_ITEMS(ByVal codigo As String, ByVal cantidad As Decimal, ByVal fecha_inicio As Date, ByVal ds As DataSetORDENES_PRODUCCION)
        ' The LEFT JOIN keeps a component even when it has no row in TABLA_ITEMS_VENTA; its
        ' description and unit then come back NULL. Ordering by component code fixes the row
        ' order, and INSERT_ITEMS later numbers RENGLON in that order.
        Dim t As DataTable = mDatosSQL.TABLA(Nothing, "SELECT E.CODIGO_MATERIA_PRIMA, E.CANTIDAD, I.DESCRIPCION, I.UNIDAD_MEDIDA FROM TABLA_ITEMS_VENTA_ESTRUCTURA E LEFT JOIN TABLA_ITEMS_VENTA I ON I.REGISTRO_CUIT = E.REGISTRO_CUIT AND I.CODIGO = E.CODIGO_MATERIA_PRIMA WHERE E.REGISTRO_CUIT = @REGISTRO_CUIT AND E.CODIGO = @CODIGO ORDER BY E.CODIGO_MATERIA_PRIMA",
                                                "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo)
        ' Clearing first replaces any materials already in ds, including hand edits. An item with
        ' no structure leaves the table empty.
        ds.ORDENES_PRODUCCION_ITEMS.Clear()
        For Each r As DataRow In t.Rows
            Dim n As DataSetORDENES_PRODUCCION.ORDENES_PRODUCCION_ITEMSRow = ds.ORDENES_PRODUCCION_ITEMS.NewORDENES_PRODUCCION_ITEMSRow
            n.CODIGO = r("CODIGO_MATERIA_PRIMA").ToString
            n.DESCRIPCION = r("DESCRIPCION").ToString
            n.UNIDAD_MEDIDA = r("UNIDAD_MEDIDA").ToString
            ' The per-unit quantity scales with the order: a component at 0.25 per unit on an
            ' order of 40 gives 10.
            n.CANTIDAD = mDatosSQL.A_DECIMAL(r("CANTIDAD")) * cantidad
            ' Every material is needed on the order's start date. No lead time is applied per
            ' component.
            n.FECHA_NECESIDAD = fecha_inicio
            ds.ORDENES_PRODUCCION_ITEMS.Rows.Add(n)
        Next
    End Sub

    ''' <summary>Writes the order and its materials and returns its REGISTRO. Numbers of Integer.MinValue are stored as NULL.</summary>
    Public Shared Function INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal fecha As Date, ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal codigo As String, ByVal descripcion As String, ByVal unidad_medida As String, ByVal cantidad As Decimal, ByVal fecha_inicio As Date, ByVal fecha_terminacion As Date, ByVal observaciones As String, ByVal ds As DataSetORDENES_PRODUCCION) As Integer
        ' The next number is the company's highest REGISTRO plus one, read within trs. The first
        ' order gets 1, and after 7 comes 8.
        Dim registro As Integer = mDatosSQL.A_ENTERO(mDatosSQL.ESCALAR(trs, "SELECT ISNULL(MAX(REGISTRO), 0) + 1 FROM ORDENES_PRODUCCION WHERE REGISTRO_CUIT = @REGISTRO_CUIT", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT))
        ' The new order starts with CANTIDAD_PRODUCIDA 0 and BORRADO 0. F_ALTA and F_MODI get the
        ' same @AHORA, because PARAMETROS reads Date.Now only once.
        mDatosSQL.EJECUTAR(trs, "INSERT INTO ORDENES_PRODUCCION (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO1, NUMERO2, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, CANTIDAD, CANTIDAD_PRODUCIDA, FECHA_INICIO, FECHA_TERMINACION, OBSERVACIONES, BORRADO, F_ALTA, F_MODI, USUARIO) VALUES (@REGISTRO_CUIT, @REGISTRO, @FECHA, @N1, @N2, @CODIGO, @DESCRIPCION, @UNIDAD, @CANTIDAD, 0, @INICIO, @TERMINACION, @OBS, 0, @AHORA, @AHORA, @USUARIO)",
                           PARAMETROS(registro, fecha, numero1, numero2, codigo, descripcion, unidad_medida, cantidad, fecha_inicio, fecha_terminacion, observaciones))
        ' The materials are written under the REGISTRO just taken and in the same transaction, so
        ' the order and its lines succeed or fail together.
        INSERT_ITEMS(trs, registro, ds)
        Return registro
    End Function

    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal fecha As Date, ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal codigo As String, ByVal descripcion As String, ByVal unidad_medida As String, ByVal cantidad As Decimal, ByVal fecha_inicio As Date, ByVal fecha_terminacion As Date, ByVal observaciones As String, ByVal ds As DataSetORDENES_PRODUCCION)
        ' CANTIDAD_PRODUCIDA, BORRADO and F_ALTA are left as they were, so editing an order keeps
        ' what has already been produced.
        mDatosSQL.EJECUTAR(trs, "UPDATE ORDENES_PRODUCCION SET FECHA = @FECHA, NUMERO1 = @N1, NUMERO2 = @N2, CODIGO = @CODIGO, DESCRIPCION = @DESCRIPCION, UNIDAD_MEDIDA = @UNIDAD, CANTIDAD = @CANTIDAD, FECHA_INICIO = @INICIO, FECHA_TERMINACION = @TERMINACION, OBSERVACIONES = @OBS, F_MODI = @AHORA, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO",
                           PARAMETROS(registro, fecha, numero1, numero2, codigo, descripcion, unidad_medida, cantidad, fecha_inicio, fecha_terminacion, observaciones))
        ' All material lines are removed and written again, which renumbers RENGLON from 1. If ds
        ' is Nothing, INSERT_ITEMS writes nothing, and the order is left with no materials.
        mDatosSQL.EJECUTAR(trs, "DELETE FROM ORDENES_PRODUCCION_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro)
        INSERT_ITEMS(trs, registro, ds)
    End Sub

    ''' <summary>Marks the order deleted (BORRADO, F_BORR); it no longer counts as ordered.</summary>
    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer)
        ' Only the header is flagged. Its material lines stay in ORDENES_PRODUCCION_ITEMS, and
        ' F_MODI is not changed.
        mDatosSQL.EJECUTAR(trs, "UPDATE ORDENES_PRODUCCION SET BORRADO = 1, F_BORR = @AHORA, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@AHORA", Date.Now, "@USUARIO", mDB.USUARIO, "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro)
    End Sub

    ''' <summary>What is still to be made of the item by orders (not deleted) due to finish between the two dates, both days included.</summary>
    Public Shared Function SELECT_CANTIDAD_ORDENES(ByVal codigo As String, ByVal fecha_desde As Date, ByVal fecha_hasta As Date) As Decimal
        ' The end bound is the day after fecha_hasta at midnight, compared with <. For a range
        ' from day D to day E, this takes every time on day E and nothing on E+1. Orders with no
        ' FECHA_TERMINACION fail both comparisons and are left out. An order that produced more
        ' than CANTIDAD adds a negative amount to the sum.
        Return mDatosSQL.A_DECIMAL(mDatosSQL.ESCALAR(Nothing, "SELECT SUM(CANTIDAD - CANTIDAD_PRODUCIDA) FROM ORDENES_PRODUCCION WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND ISNULL(BORRADO, 0) = 0 AND FECHA_TERMINACION >= @DESDE AND FECHA_TERMINACION < @HASTA",
                                                          "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo, "@DESDE", fecha_desde.Date, "@HASTA", fecha_hasta.Date.AddDays(1)))
    End Function

    ''' <summary>
    ''' Writes the rows of ds as the material lines of order registro. RENGLON is counted only for
    ''' rows actually written, so lines run 1, 2, 3 with no gaps even when deleted rows are skipped.
    ''' </summary>
    Private Shared Sub INSERT_ITEMS(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal ds As DataSetORDENES_PRODUCCION)
        If ds Is Nothing Then Exit Sub
        Dim renglon As Short = 0
        For Each r As DataSetORDENES_PRODUCCION.ORDENES_PRODUCCION_ITEMSRow In ds.ORDENES_PRODUCCION_ITEMS
            ' Rows deleted in ds stay in the table until changes are accepted, and reading their
            ' fields would fail, so they are skipped.
            If r.RowState = DataRowState.Deleted Then Continue For
            ' RENGLON is a Short, so a row past 32767 raises an overflow and the transaction's
            ' inserts stop there.
            renglon += 1S
            mDatosSQL.EJECUTAR(trs, "INSERT INTO ORDENES_PRODUCCION_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, CANTIDAD, FECHA_NECESIDAD) VALUES (@REGISTRO_CUIT, @REGISTRO, @RENGLON, @CODIGO, @DESCRIPCION, @UNIDAD, @CANTIDAD, @FECHA)",
                               "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro, "@RENGLON", renglon, "@CODIGO", r.CODIGO, "@DESCRIPCION", r.DESCRIPCION, "@UNIDAD", r.UNIDAD_MEDIDA, "@CANTIDAD", r.CANTIDAD, "@FECHA", r.FECHA_NECESIDAD)
        Next
    End Sub

    Private Shared Function PARAMETROS(ByVal registro As Integer, ByVal fecha As Date, ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal codigo As String, ByVal descripcion As String, ByVal unidad_medida As String, ByVal cantidad As Decimal, ByVal fecha_inicio As Date, ByVal fecha_terminacion As Date, ByVal observaciones As String) As Object()
        Return New Object() {"@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro, "@FECHA", fecha, "@N1", oASIENTOS_STOCK.NULO_SI_FALTA(numero1), "@N2", oASIENTOS_STOCK.NULO_SI_FALTA(numero2), "@CODIGO", codigo, "@DESCRIPCION", descripcion,
                             "@UNIDAD", unidad_medida, "@CANTIDAD", cantidad, "@INICIO", fecha_inicio, "@TERMINACION", fecha_terminacion, "@OBS", observaciones, "@AHORA", Date.Now, "@USUARIO", mDB.USUARIO}
    End Function

End Class
