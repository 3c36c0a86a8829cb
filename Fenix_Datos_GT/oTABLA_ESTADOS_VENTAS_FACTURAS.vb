''' <summary>States a sales voucher can be given (TABLA_ESTADOS_VENTAS_FACTURAS, key REGISTRO_CUIT + CODIGO), kept by the company; VENTAS_FACTURAS.CODIGO_ESTADO points here.</summary>
Public Class oTABLA_ESTADOS_VENTAS_FACTURAS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' The composite key makes each code unique per company, so two companies can hold the same
        ' state code.
        EJECUTAR_VENTAS(trs, "CREATE TABLE TABLA_ESTADOS_VENTAS_FACTURAS (REGISTRO_CUIT INT NOT NULL, CODIGO SMALLINT NOT NULL, DESCRIPCION NVARCHAR(100), F_ALTA DATETIME, F_MODI DATETIME, USUARIO NVARCHAR(30), " &
                        "CONSTRAINT PK_TABLA_ESTADOS_VENTAS_FACTURAS PRIMARY KEY (REGISTRO_CUIT, CODIGO))")
    End Sub

    Public Shared ReadOnly Property SQL As String
        Get
            ' There is no WHERE clause, so this returns every company's states and callers must
            ' narrow it by REGISTRO_CUIT.
            Return "SELECT TABLA_ESTADOS_VENTAS_FACTURAS.* FROM TABLA_ESTADOS_VENTAS_FACTURAS"
        End Get
    End Property

    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As Short)
        ' Matches both primary key columns, so at most one row is removed.
        EJECUTAR_VENTAS(trs, "DELETE FROM TABLA_ESTADOS_VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@CODIGO", codigo)
    End Sub
End Class
