''' <summary>Vouchers cancelled at the point of sale before being issued (VENTAS_CANCELADAS): which number was skipped, by whom, at which register and when.</summary>
Public Class oVENTAS_CANCELADAS

    ''' <summary>
    ''' Creates the table inside the caller's transaction. The key has the same layout as
    ''' VENTAS_FACTURAS (company, local database, running register), so two local databases can both
    ''' use REGISTRO 57 without the rows clashing.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_VENTAS(trs, "CREATE TABLE VENTAS_CANCELADAS (REGISTRO_CUIT INT NOT NULL, NUMERO_LOCAL TINYINT NOT NULL, REGISTRO INT NOT NULL, NUMERO1 INT, TIPO_COMPROBANTE SMALLINT, NUMERO2 INT, " &
                        "NUMERO_VENDEDOR INT, NUMERO_CAJA SMALLINT, NUMERO_CIERRE_CAJA INT, F_ALTA DATETIME, USUARIO NVARCHAR(30), CONSTRAINT PK_VENTAS_CANCELADAS PRIMARY KEY (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO))")
    End Sub

    ''' <summary>Cancellations with the voucher type, seller and till; a cancellation is never modified, so F_MODI is its F_ALTA.</summary>
    Public Shared ReadOnly Property SQL As String
        Get
            ' F_ALTA is also returned as F_MODI, so lists that read F_MODI can show this table.
            ' The three lookups are LEFT JOINs, so a cancellation whose type, seller or till has
            ' no matching row still appears, with a NULL description. Callers append their own
            ' WHERE.
            Return "SELECT VENTAS_CANCELADAS.*, VENTAS_CANCELADAS.F_ALTA AS F_MODI, TIPOS_COMPROBANTE.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE, TABLA_VENDEDORES.NOMBRE AS NOMBRE_VENDEDOR, TABLA_CAJAS.DESCRIPCION AS DESCRIPCION_CAJA FROM VENTAS_CANCELADAS " &
                "LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_CANCELADAS.TIPO_COMPROBANTE " &
                "LEFT JOIN TABLA_VENDEDORES ON TABLA_VENDEDORES.REGISTRO_CUIT = VENTAS_CANCELADAS.REGISTRO_CUIT AND TABLA_VENDEDORES.NUMERO = VENTAS_CANCELADAS.NUMERO_VENDEDOR " &
                "LEFT JOIN TABLA_CAJAS ON TABLA_CAJAS.REGISTRO_CUIT = VENTAS_CANCELADAS.REGISTRO_CUIT AND TABLA_CAJAS.NUMERO = VENTAS_CANCELADAS.NUMERO_CAJA"
        End Get
    End Property

    ''' <summary>Records the cancellation, stamped now, in this local database.</summary>
    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal numero1 As Integer, ByVal tipo_comprobante As Integer, ByVal numero2 As Integer, ByVal numero_vendedor As Integer, ByVal numero_caja As Integer,
                             ByVal numero_cierre_caja As Integer)
        ' The register is taken in trs, the same transaction as the INSERT below, and counts only
        ' within this local database.
        Dim registro As Integer = PROXIMO_REGISTRO(trs, "VENTAS_CANCELADAS", P_NUMERO_LOCAL)
        ' The seller goes through NUMERO_O_NULO, while till and closing are stored as given, so a
        ' till of 0 stays 0. A Nothing USUARIO is stored as empty text.
        EJECUTAR_VENTAS(trs, "INSERT INTO VENTAS_CANCELADAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, NUMERO1, TIPO_COMPROBANTE, NUMERO2, NUMERO_VENDEDOR, NUMERO_CAJA, NUMERO_CIERRE_CAJA, F_ALTA, USUARIO) " &
                        "VALUES (@REGISTRO_CUIT, @NUMERO_LOCAL, @REGISTRO, @NUMERO1, @TIPO, @NUMERO2, @VENDEDOR, @CAJA, @CIERRE, @F, @USUARIO)",
                        "@NUMERO_LOCAL", P_NUMERO_LOCAL, "@REGISTRO", registro, "@NUMERO1", numero1, "@TIPO", tipo_comprobante, "@NUMERO2", numero2, "@VENDEDOR", NUMERO_O_NULO(numero_vendedor),
                        "@CAJA", numero_caja, "@CIERRE", numero_cierre_caja, "@F", Date.Now, "@USUARIO", If(USUARIO, ""))
    End Sub
End Class
