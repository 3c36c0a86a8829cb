''' <summary>
''' Price lists of the company (TABLA_LISTAS_PRECIOS, key REGISTRO_CUIT + CODIGO). DIAS_VIGENCIA is
''' how many days a quote made with the list stays valid; PORCENTAJE_MARGEN the default margin.
''' </summary>
Public Class oTABLA_LISTAS_PRECIOS

    Public Const TABLE_NAME As String = "TABLA_LISTAS_PRECIOS"

    Public Shared ReadOnly Property SQL As String
        Get
            ' Selects every column with no WHERE, so it returns the lists of all companies unless
            ' the caller adds a filter on REGISTRO_CUIT.
            Return "SELECT TABLA_LISTAS_PRECIOS.* FROM TABLA_LISTAS_PRECIOS"
        End Get
    End Property

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' CODIGO is an INT key per company. PORCENTAJE_MARGEN is a REAL, a floating-point column.
        Using cmd As New SqlClient.SqlCommand("
         CREATE TABLE TABLA_LISTAS_PRECIOS (
         REGISTRO_CUIT INT NOT NULL,
         CODIGO INT NOT NULL,
         DESCRIPCION NVARCHAR(50),
         DIAS_VIGENCIA INT,
         PORCENTAJE_MARGEN REAL,
         F_ALTA DATETIME,
         F_MODI DATETIME,
         USUARIO NVARCHAR(30),
         CONSTRAINT PK_TABLA_LISTAS_PRECIOS PRIMARY KEY (REGISTRO_CUIT, CODIGO))", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>codigo Integer.MinValue reads over all the company's lists.</summary>
    Private Shared Function VALOR(ByVal columna As String, ByVal codigo As Integer) As Object
        ' Each call opens and closes its own connection, outside any transaction.
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            ' With Integer.MinValue the code filter is dropped, so a list whose code is
            ' Integer.MinValue cannot be read alone. @CODIGO is still added, but the text does not
            ' use it.
            Using cmd As New SqlClient.SqlCommand("SELECT " & columna & " FROM TABLA_LISTAS_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT" & If(codigo = Integer.MinValue, "", " AND CODIGO = @CODIGO"), cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", codigo)
                Dim r As Object = cmd.ExecuteScalar
                ' A missing row and a NULL column both come back as Nothing, which the SELECT_
                ' methods turn into their defaults.
                If r Is Nothing OrElse IsDBNull(r) Then Return Nothing
                Return r
            End Using
        End Using
    End Function

    Public Shared Function EXISTE(ByVal codigo As Integer) As Boolean
        ' COUNT(*) always yields one row, so VALOR returns a number here and CInt never sees
        ' Nothing.
        Return CInt(VALOR("COUNT(*)", codigo)) > 0
    End Function

    Public Shared Function SELECT_COUNT() As Integer
        ' Integer.MinValue drops the code filter, so this counts all the company's lists; with
        ' none it returns 0.
        Return CInt(VALOR("COUNT(*)", Integer.MinValue))
    End Function

    Public Shared Function SELECT_DESCRIPCION(ByVal codigo As Integer) As String
        Dim v As Object = VALOR("DESCRIPCION", codigo)
        ' "" for a missing list or a NULL description.
        Return If(v Is Nothing, "", v.ToString)
    End Function

    ''' <summary>0 when the list sets no validity.</summary>
    Public Shared Function SELECT_DIAS_VIGENCIA(ByVal codigo As Integer) As Integer
        Dim v As Object = VALOR("DIAS_VIGENCIA", codigo)
        ' A missing list also yields 0.
        Return If(v Is Nothing, 0, CInt(v))
    End Function

    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As Integer, ByVal descripcion As String, ByVal dias_vigencia As Integer)
        ' F_ALTA and F_MODI both take @F, so a new list has equal creation and modification times.
        ' PORCENTAJE_MARGEN is not written and stays NULL.
        Using cmd As New SqlClient.SqlCommand("INSERT INTO TABLA_LISTAS_PRECIOS (REGISTRO_CUIT, CODIGO, DESCRIPCION, DIAS_VIGENCIA, F_ALTA, F_MODI, USUARIO) VALUES (@REGISTRO_CUIT, @CODIGO, @DESCRIPCION, @DIAS, @F, @F, @USUARIO)", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            cmd.Parameters.AddWithValue("@CODIGO", codigo)
            cmd.Parameters.AddWithValue("@DESCRIPCION", If(descripcion, ""))
            cmd.Parameters.AddWithValue("@DIAS", dias_vigencia)
            cmd.Parameters.AddWithValue("@F", Date.Now)
            cmd.Parameters.AddWithValue("@USUARIO", If(USUARIO, ""))
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Deletes the list and the item prices kept in it, in one transaction of its own.</summary>
    Public Shared Sub DELETE(ByVal codigo As Integer)
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Using trs As SqlClient.SqlTransaction = cn.BeginTransaction
                ' The list's item prices in TABLA_ITEMS_VENTA_PRECIOS go before the list row. Both
                ' run in one transaction committed only after the second succeeds, so a failure
                ' leaves neither deleted.
                For Each cSql As String In {"DELETE FROM TABLA_ITEMS_VENTA_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO_LISTA_PRECIOS = @CODIGO",
                                            "DELETE FROM TABLA_LISTAS_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO"}
                    Using cmd As New SqlClient.SqlCommand(cSql, cn, trs)
                        cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        cmd.Parameters.AddWithValue("@CODIGO", codigo)
                        cmd.ExecuteNonQuery()
                    End Using
                Next
                trs.Commit()
            End Using
        End Using
    End Sub
End Class
