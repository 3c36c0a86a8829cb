''' <summary>
''' The keys of the point-of-sale functions (TECLAS_FUNCION_PUNTO_VENTA): for each function
''' (TIPO, a TeclasFuncionPuntoVentaENUM value) the Windows key code that calls it (112 = F1 ...
''' 123 = F12). The sales screens compare the key pressed with SELECT_KEYCODE.
''' </summary>
Public Class oTECLAS_FUNCION_PUNTO_VENTA

    ''' <summary>The keys a new table starts with: function, description, key code.</summary>
    Private Shared ReadOnly INICIALES As Object(,) = {
        {TeclasFuncionPuntoVentaENUM.PUERTO_FISCAL, "PUERTO FISCAL", 112},
        {TeclasFuncionPuntoVentaENUM.ADMINISTRADOR, "ADMINISTRADOR", 113},
        {TeclasFuncionPuntoVentaENUM.COMANDO_CANTIDAD, "CANTIDAD", 114},
        {TeclasFuncionPuntoVentaENUM.COMANDO_PRECIO, "PRECIO", 115},
        {TeclasFuncionPuntoVentaENUM.COBRAR, "COBRAR", 116},
        {TeclasFuncionPuntoVentaENUM.SOLO_ESCANEO, "SOLO ESCANEO", 117},
        {TeclasFuncionPuntoVentaENUM.APERTURA_CAJON, "APERTURA CAJON", 120},
        {TeclasFuncionPuntoVentaENUM.REGISTRO_DE_ITEM, "REGISTRO DE ITEM", 121},
        {TeclasFuncionPuntoVentaENUM.CANTIDAD_DE_COMPROMISO, "CANTIDAD DE COMPROMISO", 114},
        {TeclasFuncionPuntoVentaENUM.PRECIO_DE_COMPROMISO, "PRECIO DE COMPROMISO", 115},
        {TeclasFuncionPuntoVentaENUM.GRABAR_IMPRIMIR, "GRABAR E IMPRIMIR", 123},
        {TeclasFuncionPuntoVentaENUM.BUSQUEDA_DE_CODIGO, "BUSQUEDA DE CODIGO", 122},
        {TeclasFuncionPuntoVentaENUM.TeclaF3Cantidad, "CANTIDAD (F3)", 114},
        {TeclasFuncionPuntoVentaENUM.TeclaF4Precio, "PRECIO (F4)", 115},
        {TeclasFuncionPuntoVentaENUM.TeclaF5Cerrardeventa, "CERRAR VENTA (F5)", 116},
        {TeclasFuncionPuntoVentaENUM.TeclaF1Puertovirtual, "PUERTO VIRTUAL (F1)", 112},
        {TeclasFuncionPuntoVentaENUM.TeclaF7Listadeprecios, "LISTA DE PRECIOS (F7)", 118}}

    ''' <summary>Creates the table with the starting keys (LISTA_PRECIOS comes with its own INSERT).</summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.CREAR(trs, "CREATE TABLE TECLAS_FUNCION_PUNTO_VENTA (TIPO SMALLINT NOT NULL, DESCRIPCION NVARCHAR(100), KEYCODE INT NOT NULL, CONSTRAINT PK_TECLAS_FUNCION_PUNTO_VENTA PRIMARY KEY CLUSTERED (TIPO))")
        For i As Integer = 0 To INICIALES.GetUpperBound(0)
            INSERT(trs, CType(INICIALES(i, 0), TeclasFuncionPuntoVentaENUM), CStr(INICIALES(i, 1)), CInt(INICIALES(i, 2)))
        Next
    End Sub

    ''' <summary>Sets the key of the function, adding it or replacing the one it had.</summary>
    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal tipo As TeclasFuncionPuntoVentaENUM, ByVal descripcion As String, ByVal keycode As Integer)
        mDatosSQL.EJECUTAR(trs, "UPDATE TECLAS_FUNCION_PUNTO_VENTA SET DESCRIPCION = @DESCRIPCION, KEYCODE = @KEYCODE WHERE TIPO = @TIPO; IF @@ROWCOUNT = 0 INSERT INTO TECLAS_FUNCION_PUNTO_VENTA (TIPO, DESCRIPCION, KEYCODE) VALUES (@TIPO, @DESCRIPCION, @KEYCODE)",
                           "@TIPO", CShort(tipo), "@DESCRIPCION", descripcion, "@KEYCODE", keycode)
    End Sub

    ''' <summary>The key code of the function; 0 (no key) when it has none.</summary>
    Public Shared Function SELECT_KEYCODE(ByVal tipo As TeclasFuncionPuntoVentaENUM) As Integer
        Return mDatosSQL.A_ENTERO(mDatosSQL.ESCALAR(Nothing, "SELECT KEYCODE FROM TECLAS_FUNCION_PUNTO_VENTA WHERE TIPO = @TIPO", "@TIPO", CShort(tipo)))
    End Function

End Class
