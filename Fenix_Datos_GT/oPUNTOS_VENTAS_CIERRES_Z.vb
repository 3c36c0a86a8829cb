''' <summary>
''' Z closings of the fiscal printers (PUNTOS_VENTAS_CIERRES_Z, key REGISTRO_CUIT + NUMERO_LOCAL +
''' REGISTRO): the printer's own totals for tiques/invoices (DF) and credit notes (NC), the last
''' numbers it issued, the range of tique registers the day covered (ANTERIOR_ULTIMO_REGISTRO
''' to ULTIMO_REGISTRO) and, in the _S columns, the same totals as the program's vouchers
''' give them, for the control of both.
''' </summary>
Public Class oPUNTOS_VENTAS_CIERRES_Z

    ''' <summary>
    ''' Table name shared by every call below that passes TABLE_NAME to a helper, so the SQL text
    ''' and the helpers address the same table.
    ''' </summary>
    Public Const TABLE_NAME As String = "PUNTOS_VENTAS_CIERRES_Z"

    ''' <summary>
    ''' The key is REGISTRO_CUIT + NUMERO_LOCAL + REGISTRO, so the same register number can repeat
    ''' across local databases of one company. The _S columns, FECHA_RESUMEN_DIARIO and
    ''' FLAG_ARCHIVAR are not filled by the printer's data in VALORES_Z.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' Runs the DDL as one multi-line string literal inside the caller's transaction, so a
        ' failure there fails with the rest of the setup that shares trs.
        EJECUTAR_VENTAS(trs, "
         CREATE TABLE PUNTOS_VENTAS_CIERRES_Z (
         REGISTRO_CUIT INT NOT NULL, NUMERO_LOCAL TINYINT NOT NULL, REGISTRO INT NOT NULL,
         TIPO_COMPROBANTE SMALLINT, TIPO_ALTA TINYINT, FECHA DATETIME, NUMERO1 INT, NUMERO2 INT,
         NUMERO_ULTIMO_DF_BC INT, NUMERO_ULTIMO_DF_A INT, NUMERO_ULTIMO_NC_BC INT, NUMERO_ULTIMO_NC_A INT,
         ANTERIOR_ULTIMO_REGISTRO INT, ULTIMO_REGISTRO INT,
         CANTIDAD_DF INT, CANTIDAD_DF_BC INT, CANTIDAD_DF_A INT, CANTIDAD_NC INT, CANTIDAD_NC_BC INT, CANTIDAD_NC_A INT,
         IMPORTE_TOTAL_FACTURADO_DF MONEY, IMPORTE_TOTAL_IVA_DF MONEY, IMPORTE_TOTAL_TRIBUTOS_DF MONEY, IMPORTE_TOTAL_IMPUESTOS_INTERNOS_DF MONEY, IMPORTE_TOTAL_PERCEPCIONES_DF MONEY,
         IMPORTE_TOTAL_FACTURADO_NC MONEY, IMPORTE_TOTAL_IVA_NC MONEY, IMPORTE_TOTAL_TRIBUTOS_NC MONEY, IMPORTE_TOTAL_IMPUESTOS_INTERNOS_NC MONEY, IMPORTE_TOTAL_PERCEPCIONES_NC MONEY,
         IMPORTE_TOTAL_FACTURADO_DF_S MONEY, IMPORTE_TOTAL_IVA_DF_S MONEY, IMPORTE_TOTAL_TRIBUTOS_DF_S MONEY, IMPORTE_TOTAL_IMPUESTOS_INTERNOS_DF_S MONEY, IMPORTE_TOTAL_PERCEPCIONES_DF_S MONEY,
         IMPORTE_TOTAL_FACTURADO_NC_S MONEY, IMPORTE_TOTAL_IVA_NC_S MONEY, IMPORTE_TOTAL_TRIBUTOS_NC_S MONEY, IMPORTE_TOTAL_IMPUESTOS_INTERNOS_NC_S MONEY, IMPORTE_TOTAL_PERCEPCIONES_NC_S MONEY,
         TIPO_ACTIVIDAD TINYINT, TIPO_TIQUE SMALLINT, FECHA_RESUMEN_DIARIO DATETIME, FLAG_ARCHIVAR BIT, F_ALTA DATETIME, F_MODI DATETIME, USUARIO NVARCHAR(30),
         CONSTRAINT PK_PUNTOS_VENTAS_CIERRES_Z PRIMARY KEY (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO))")
    End Sub

    ''' <summary>Closings with CLAVE_UNICA and ERROR_IVA: the printer's IVA of invoices or of credit notes differs by more than 1 from the vouchers' (_S), as the Z closings list marks it.</summary>
    Public Shared ReadOnly Property SQL As String
        Get
            ' CLAVE_UNICA pads NUMERO_LOCAL to three digits and appends REGISTRO without padding:
            ' local 7 and register 125 give "007125". In ERROR_IVA the invoice test subtracts the
            ' two DF amounts while the credit-note test adds the two NC amounts. For example,
            ' IVA_DF 210.00 against IVA_DF_S 208.50 gives 1.50, which is over 1, so ERROR_IVA is
            ' 1. If any operand is NULL, ABS yields NULL and the comparison is unknown, so that
            ' test does not fire; with both tests unknown the CASE falls to ELSE and gives 0.
            Return "SELECT PUNTOS_VENTAS_CIERRES_Z.*, RIGHT('000' + LTRIM(STR(PUNTOS_VENTAS_CIERRES_Z.NUMERO_LOCAL)), 3) + LTRIM(STR(PUNTOS_VENTAS_CIERRES_Z.REGISTRO)) AS CLAVE_UNICA, " &
                   "CAST(CASE WHEN ABS(PUNTOS_VENTAS_CIERRES_Z.IMPORTE_TOTAL_IVA_DF - PUNTOS_VENTAS_CIERRES_Z.IMPORTE_TOTAL_IVA_DF_S) > 1 OR ABS(PUNTOS_VENTAS_CIERRES_Z.IMPORTE_TOTAL_IVA_NC + PUNTOS_VENTAS_CIERRES_Z.IMPORTE_TOTAL_IVA_NC_S) > 1 THEN 1 ELSE 0 END AS BIT) AS ERROR_IVA FROM PUNTOS_VENTAS_CIERRES_Z"
        End Get
    End Property

    ''' <summary>
    ''' Builds the column/value pairs that INSERT and UPDATE share, as a flat list alternating name
    ''' and value. Each name sits at an even index and its value right after it. F_MODI is stamped
    ''' with the current time on every call, and USUARIO becomes "" when it is Nothing. The _S
    ''' control totals, FECHA_RESUMEN_DIARIO, F_ALTA and FLAG_ARCHIVAR are not in the list, so a
    ''' later UPDATE never overwrites them.
    ''' </summary>
    Private Shared Function VALORES_Z(tipo_comprobante As Integer, tipo_alta As Integer, fecha As Date, numero1 As Integer, numero2 As Integer, numero_ultimo_df_bc As Integer, numero_ultimo_df_a As Integer,
                                      numero_ultimo_nc_bc As Integer, numero_ultimo_nc_a As Integer, anterior_ultimo_registro As Integer, ultimo_registro As Integer, cantidad_df As Integer, cantidad_df_bc As Integer,
                                      cantidad_df_a As Integer, cantidad_nc As Integer, cantidad_nc_bc As Integer, cantidad_nc_a As Integer, total_df As Decimal, iva_df As Decimal, tributos_df As Decimal,
                                      internos_df As Decimal, percepciones_df As Decimal, total_nc As Decimal, iva_nc As Decimal, tributos_nc As Decimal, internos_nc As Decimal, percepciones_nc As Decimal,
                                      tipo_actividad As Integer) As List(Of Object)
        ' The pairing matters more than the order: INSERT reads names from the even positions and
        ' values from the odd ones. An entry added without its partner would shift every later
        ' pair.
        Return New List(Of Object) From {
            "TIPO_COMPROBANTE", tipo_comprobante, "TIPO_ALTA", tipo_alta, "FECHA", fecha, "NUMERO1", numero1, "NUMERO2", numero2, "NUMERO_ULTIMO_DF_BC", numero_ultimo_df_bc,
            "NUMERO_ULTIMO_DF_A", numero_ultimo_df_a, "NUMERO_ULTIMO_NC_BC", numero_ultimo_nc_bc, "NUMERO_ULTIMO_NC_A", numero_ultimo_nc_a, "ANTERIOR_ULTIMO_REGISTRO", anterior_ultimo_registro,
            "ULTIMO_REGISTRO", ultimo_registro, "CANTIDAD_DF", cantidad_df, "CANTIDAD_DF_BC", cantidad_df_bc, "CANTIDAD_DF_A", cantidad_df_a, "CANTIDAD_NC", cantidad_nc,
            "CANTIDAD_NC_BC", cantidad_nc_bc, "CANTIDAD_NC_A", cantidad_nc_a, "IMPORTE_TOTAL_FACTURADO_DF", total_df, "IMPORTE_TOTAL_IVA_DF", iva_df, "IMPORTE_TOTAL_TRIBUTOS_DF", tributos_df,
            "IMPORTE_TOTAL_IMPUESTOS_INTERNOS_DF", internos_df, "IMPORTE_TOTAL_PERCEPCIONES_DF", percepciones_df, "IMPORTE_TOTAL_FACTURADO_NC", total_nc, "IMPORTE_TOTAL_IVA_NC", iva_nc,
            "IMPORTE_TOTAL_TRIBUTOS_NC", tributos_nc, "IMPORTE_TOTAL_IMPUESTOS_INTERNOS_NC", internos_nc, "IMPORTE_TOTAL_PERCEPCIONES_NC", percepciones_nc, "TIPO_ACTIVIDAD", tipo_actividad,
            "F_MODI", Date.Now, "USUARIO", If(USUARIO, "")}
    End Function

    ''' <summary>Records a Z closing in local database numero_local and returns its register.</summary>
    Public Shared Function INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal tipo_comprobante As Integer, ByVal tipo_alta As Integer, ByVal fecha As Date, ByVal numero1 As Integer,
                                  ByVal numero2 As Integer, ByVal numero_ultimo_df_bc As Integer, ByVal numero_ultimo_df_a As Integer, ByVal numero_ultimo_nc_bc As Integer, ByVal numero_ultimo_nc_a As Integer,
                                  ByVal anterior_ultimo_registro As Integer, ByVal ultimo_registro As Integer, ByVal cantidad_df As Integer, ByVal cantidad_df_bc As Integer, ByVal cantidad_df_a As Integer,
                                  ByVal cantidad_nc As Integer, ByVal cantidad_nc_bc As Integer, ByVal cantidad_nc_a As Integer, ByVal total_df As Decimal, ByVal iva_df As Decimal, ByVal tributos_df As Decimal,
                                  ByVal internos_df As Decimal, ByVal percepciones_df As Decimal, ByVal total_nc As Decimal, ByVal iva_nc As Decimal, ByVal tributos_nc As Decimal, ByVal internos_nc As Decimal,
                                  ByVal percepciones_nc As Decimal, ByVal tipo_actividad As Integer) As Integer
        ' Same pairs as UPDATE uses, so an INSERT and a later UPDATE with equal arguments write
        ' the same printer columns.
        Dim valores As List(Of Object) = VALORES_Z(tipo_comprobante, tipo_alta, fecha, numero1, numero2, numero_ultimo_df_bc, numero_ultimo_df_a, numero_ultimo_nc_bc, numero_ultimo_nc_a, anterior_ultimo_registro,
                                                   ultimo_registro, cantidad_df, cantidad_df_bc, cantidad_df_a, cantidad_nc, cantidad_nc_bc, cantidad_nc_a, total_df, iva_df, tributos_df, internos_df, percepciones_df,
                                                   total_nc, iva_nc, tributos_nc, internos_nc, percepciones_nc, tipo_actividad)
        ' The new register is taken inside trs for this numero_local, before anything is written,
        ' so the number returned to the caller is the one stored.
        Dim registro As Integer = PROXIMO_REGISTRO(trs, TABLE_NAME, numero_local)
        ' Key and creation-only fields are added here and not in VALORES_Z. That way F_ALTA and
        ' FLAG_ARCHIVAR = False are set once at insertion and left alone by UPDATE.
        valores.AddRange({"NUMERO_LOCAL", numero_local, "REGISTRO", registro, "F_ALTA", Date.Now, "FLAG_ARCHIVAR", False})
        ' Takes the names from the even positions. With {"TIPO_COMPROBANTE", 83, "TIPO_ALTA", 1,
        ' ...} this gives ["TIPO_COMPROBANTE", "TIPO_ALTA", ...].
        Dim nombres As List(Of String) = Enumerable.Range(0, valores.Count \ 2).Select(Function(k) CStr(valores(2 * k))).ToList
        Dim parametros As New List(Of Object)
        ' Interleaves "@NAME" with its value, for example "@TIPO_COMPROBANTE", 83, which is the
        ' flat name/value form EJECUTAR_VENTAS receives here.
        For k As Integer = 0 To nombres.Count - 1
            parametros.Add("@" & nombres(k))
            parametros.Add(valores(2 * k + 1))
        Next
        ' The column list and the VALUES list both come from the same nombres list, so each column
        ' lines up with its own parameter. REGISTRO_CUIT is written first and its parameter is not
        ' among the pairs.
        EJECUTAR_VENTAS(trs, "INSERT INTO PUNTOS_VENTAS_CIERRES_Z (REGISTRO_CUIT, " & String.Join(", ", nombres) & ") VALUES (@REGISTRO_CUIT, " & String.Join(", ", nombres.Select(Function(x) "@" & x)) & ")", parametros.ToArray)
        ' Callers need this register to address the closing later, for example with
        ' UPDATE_CAMPOS_CONTROL or DELETE.
        Return registro
    End Function

    ''' <summary>
    ''' Rewrites the printer's figures of an existing closing. F_ALTA, FLAG_ARCHIVAR,
    ''' FECHA_RESUMEN_DIARIO and the _S control totals are kept, because VALORES_Z does not name
    ''' them.
    ''' </summary>
    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal tipo_comprobante As Integer, ByVal tipo_alta As Integer, ByVal fecha As Date,
                             ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal numero_ultimo_df_bc As Integer, ByVal numero_ultimo_df_a As Integer, ByVal numero_ultimo_nc_bc As Integer,
                             ByVal numero_ultimo_nc_a As Integer, ByVal anterior_ultimo_registro As Integer, ByVal ultimo_registro As Integer, ByVal cantidad_df As Integer, ByVal cantidad_df_bc As Integer,
                             ByVal cantidad_df_a As Integer, ByVal cantidad_nc As Integer, ByVal cantidad_nc_bc As Integer, ByVal cantidad_nc_a As Integer, ByVal total_df As Decimal, ByVal iva_df As Decimal,
                             ByVal tributos_df As Decimal, ByVal internos_df As Decimal, ByVal percepciones_df As Decimal, ByVal total_nc As Decimal, ByVal iva_nc As Decimal, ByVal tributos_nc As Decimal,
                             ByVal internos_nc As Decimal, ByVal percepciones_nc As Decimal, ByVal tipo_actividad As Integer)
        ' Hands ACTUALIZAR_DOCUMENTO the same pair list INSERT uses, addressed by numero_local and
        ' registro.
        ACTUALIZAR_DOCUMENTO(trs, TABLE_NAME, numero_local, registro,
                             VALORES_Z(tipo_comprobante, tipo_alta, fecha, numero1, numero2, numero_ultimo_df_bc, numero_ultimo_df_a, numero_ultimo_nc_bc, numero_ultimo_nc_a, anterior_ultimo_registro,
                                       ultimo_registro, cantidad_df, cantidad_df_bc, cantidad_df_a, cantidad_nc, cantidad_nc_bc, cantidad_nc_a, total_df, iva_df, tributos_df, internos_df, percepciones_df,
                                       total_nc, iva_nc, tributos_nc, internos_nc, percepciones_nc, tipo_actividad))
    End Sub

    ''' <summary>The totals the program's own vouchers give for the closing, beside the printer's.</summary>
    Public Shared Sub UPDATE_CAMPOS_CONTROL(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal total_df As Decimal, ByVal iva_df As Decimal, ByVal internos_df As Decimal,
                                            ByVal percepciones_df As Decimal, ByVal tributos_df As Decimal, ByVal total_nc As Decimal, ByVal iva_nc As Decimal, ByVal internos_nc As Decimal, ByVal percepciones_nc As Decimal,
                                            ByVal tributos_nc As Decimal)
        ' Writes only the ten _S columns. The parameter order here (internos, percepciones,
        ' tributos) differs from VALORES_Z's (tributos, internos, percepciones), so callers must
        ' follow this signature rather than the other one. F_MODI and USUARIO are not in this
        ' list.
        ACTUALIZAR_DOCUMENTO(trs, TABLE_NAME, numero_local, registro, New List(Of Object) From {
            "IMPORTE_TOTAL_FACTURADO_DF_S", total_df, "IMPORTE_TOTAL_IVA_DF_S", iva_df, "IMPORTE_TOTAL_IMPUESTOS_INTERNOS_DF_S", internos_df, "IMPORTE_TOTAL_PERCEPCIONES_DF_S", percepciones_df,
            "IMPORTE_TOTAL_TRIBUTOS_DF_S", tributos_df, "IMPORTE_TOTAL_FACTURADO_NC_S", total_nc, "IMPORTE_TOTAL_IVA_NC_S", iva_nc, "IMPORTE_TOTAL_IMPUESTOS_INTERNOS_NC_S", internos_nc,
            "IMPORTE_TOTAL_PERCEPCIONES_NC_S", percepciones_nc, "IMPORTE_TOTAL_TRIBUTOS_NC_S", tributos_nc})
    End Sub

    ''' <summary>
    ''' Removes the closing addressed by numero_local and registro.
    ''' </summary>
    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer)
        ' The key passed is the same local/register pair INSERT returned.
        BORRAR_FILAS(trs, TABLE_NAME, numero_local, registro)
    End Sub

    ''' <summary>
    ''' Shared numeric reader for the getters below. A missing value becomes 0, so a closing that
    ''' does not exist reads as zeros rather than raising an error.
    ''' </summary>
    Private Shared Function N(ByVal columna As String, ByVal numero_local As Integer, ByVal registro As Integer) As Decimal
        ' Reads the single column of the closing named by numero_local and registro, outside any
        ' transaction.
        Dim o As Object = VALOR_DOCUMENTO(TABLE_NAME, columna, numero_local, registro)
        ' Convert.ToDecimal covers the INT and MONEY columns alike, so one helper serves both
        ' counts and amounts.
        Return If(o Is Nothing, 0D, Convert.ToDecimal(o))
    End Function

    ''' <summary>
    ''' When there is no value, the result is Nothing for Date, that is Date.MinValue, not a null.
    ''' </summary>
    Public Shared Function SELECT_FECHA(ByVal numero_local As Integer, ByVal registro As Integer) As Date
        Dim o As Object = VALOR_DOCUMENTO(TABLE_NAME, "FECHA", numero_local, registro)
        ' In this If the literal Nothing takes the Date type, so callers test for Date.MinValue.
        Return If(o Is Nothing, Nothing, CDate(o))
    End Function

    ''' <summary>When the closing went into a daily summary; Nothing when not yet.</summary>
    Public Shared Function SELECT_FECHA_RESUMEN_DIARIO(ByVal numero_local As Integer, ByVal registro As Integer) As Date
        ' Same Date.MinValue result as SELECT_FECHA when the closing has not been summarised yet.
        Dim o As Object = VALOR_DOCUMENTO(TABLE_NAME, "FECHA_RESUMEN_DIARIO", numero_local, registro)
        ' As in SELECT_FECHA, Nothing becomes Date.MinValue here.
        Return If(o Is Nothing, Nothing, CDate(o))
    End Function

    ''' <summary>
    ''' Goes through N, so a missing value reads as 0.
    ''' </summary>
    Public Shared Function SELECT_NUMERO1(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Return CInt(N("NUMERO1", numero_local, registro))
    End Function

    ''' <summary>
    ''' Read the same way as NUMERO1; missing gives 0.
    ''' </summary>
    Public Shared Function SELECT_NUMERO2(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Return CInt(N("NUMERO2", numero_local, registro))
    End Function

    ''' <summary>
    ''' Upper end of the range of tique registers the closing covered; missing reads as 0.
    ''' </summary>
    Public Shared Function SELECT_ULTIMO_REGISTRO(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Return CInt(N("ULTIMO_REGISTRO", numero_local, registro))
    End Function

    ''' <summary>
    ''' Lower end of the same range, paired with ULTIMO_REGISTRO above.
    ''' </summary>
    Public Shared Function SELECT_ANTERIOR_ULTIMO_REGISTRO(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Return CInt(N("ANTERIOR_ULTIMO_REGISTRO", numero_local, registro))
    End Function

    ''' <summary>Activity of the Z closing with that point of sale and number; 0 when none.</summary>
    Public Shared Function SELECT_TIPO_ACTIVIDAD(ByVal numero1 As Integer, ByVal numero2 As Integer) As mTiposGeneral.TiposActividadENUM
        ' Searches by printer number pair across all local databases of the company, not by key.
        ' When several closings share NUMERO1/NUMERO2, ORDER BY FECHA DESC with TOP 1 picks the
        ' newest. The query runs outside any transaction.
        Dim o As Object = ESCALAR_VENTAS("SELECT TOP 1 TIPO_ACTIVIDAD FROM PUNTOS_VENTAS_CIERRES_Z WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO1 = @NUMERO1 AND NUMERO2 = @NUMERO2 ORDER BY FECHA DESC", Nothing,
                                         "@NUMERO1", numero1, "@NUMERO2", numero2)
        ' No row gives 0, which the return type turns into the enum value 0.
        Return If(o Is Nothing, 0, CInt(o))
    End Function

    ''' <summary>
    ''' The printer's invoiced total; the program's own figure is in the _DF_S column written by
    ''' UPDATE_CAMPOS_CONTROL.
    ''' </summary>
    Public Shared Function SELECT_IMPORTE_TOTAL_FACTURADO_DF(ByVal numero_local As Integer, ByVal registro As Integer) As Decimal
        Return N("IMPORTE_TOTAL_FACTURADO_DF", numero_local, registro)
    End Function

    ''' <summary>
    ''' Printer-side IVA of tiques/invoices, the DF operand of ERROR_IVA in SQL.
    ''' </summary>
    Public Shared Function SELECT_IMPORTE_TOTAL_IVA_DF(ByVal numero_local As Integer, ByVal registro As Integer) As Decimal
        Return N("IMPORTE_TOTAL_IVA_DF", numero_local, registro)
    End Function

    ''' <summary>
    ''' Missing reads as 0 through N.
    ''' </summary>
    Public Shared Function SELECT_IMPORTE_TOTAL_IMPUESTOS_INTERNOS_DF(ByVal numero_local As Integer, ByVal registro As Integer) As Decimal
        Return N("IMPORTE_TOTAL_IMPUESTOS_INTERNOS_DF", numero_local, registro)
    End Function

    ''' <summary>
    ''' Missing reads as 0 through N.
    ''' </summary>
    Public Shared Function SELECT_IMPORTE_TOTAL_PERCEPCIONES_DF(ByVal numero_local As Integer, ByVal registro As Integer) As Decimal
        Return N("IMPORTE_TOTAL_PERCEPCIONES_DF", numero_local, registro)
    End Function

    ''' <summary>
    ''' Missing reads as 0 through N.
    ''' </summary>
    Public Shared Function SELECT_IMPORTE_TOTAL_TRIBUTOS_DF(ByVal numero_local As Integer, ByVal registro As Integer) As Decimal
        Return N("IMPORTE_TOTAL_TRIBUTOS_DF", numero_local, registro)
    End Function

    ''' <summary>
    ''' Printer-side credit-note total.
    ''' </summary>
    Public Shared Function SELECT_IMPORTE_TOTAL_FACTURADO_NC(ByVal numero_local As Integer, ByVal registro As Integer) As Decimal
        Return N("IMPORTE_TOTAL_FACTURADO_NC", numero_local, registro)
    End Function

    ''' <summary>
    ''' Printer-side credit-note IVA, the NC operand of ERROR_IVA in SQL.
    ''' </summary>
    Public Shared Function SELECT_IMPORTE_TOTAL_IVA_NC(ByVal numero_local As Integer, ByVal registro As Integer) As Decimal
        Return N("IMPORTE_TOTAL_IVA_NC", numero_local, registro)
    End Function

    ''' <summary>
    ''' Missing reads as 0 through N.
    ''' </summary>
    Public Shared Function SELECT_IMPORTE_TOTAL_IMPUESTOS_INTERNOS_NC(ByVal numero_local As Integer, ByVal registro As Integer) As Decimal
        Return N("IMPORTE_TOTAL_IMPUESTOS_INTERNOS_NC", numero_local, registro)
    End Function

    ''' <summary>
    ''' Missing reads as 0 through N.
    ''' </summary>
    Public Shared Function SELECT_IMPORTE_TOTAL_PERCEPCIONES_NC(ByVal numero_local As Integer, ByVal registro As Integer) As Decimal
        Return N("IMPORTE_TOTAL_PERCEPCIONES_NC", numero_local, registro)
    End Function

    ''' <summary>
    ''' Last of the printer-side getters; every one reads outside a transaction.
    ''' </summary>
    Public Shared Function SELECT_IMPORTE_TOTAL_TRIBUTOS_NC(ByVal numero_local As Integer, ByVal registro As Integer) As Decimal
        Return N("IMPORTE_TOTAL_TRIBUTOS_NC", numero_local, registro)
    End Function
End Class
