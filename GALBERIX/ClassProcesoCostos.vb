''' <summary>
''' Builds a cost report in a typed dataset. It picks the cost centers that become report columns,
''' lists cost accounts with their local charges, then spreads each account's allocations over those
''' centers and writes one detail row per allocation read. CalculaCostoTotal runs these steps in a
''' fixed order: the per-center D_ columns must exist before allocations are imported into them, and
''' accounts must be listed before their allocations are summed. Account and center trees are walked
''' recursively with SQL Server queries filtered by the current REGISTRO_CUIT. Progress goes out
''' through DescripcionProceso and Avance, whose ByRef flag lets the listener stop the run.
''' </summary>
Public Class ClassProcesoCostos
#Region "Declaraciones"

    ''' <summary>
    ''' Announces each phase. n is the count the following Avance reports run up to, or 0 for phases
    ''' that raise no Avance.
    ''' </summary>
    Public Event DescripcionProceso(ByVal Procedimiento As String, ByVal n As Integer)
    ''' <summary>
    ''' Reports the step reached in the current phase. A handler that sets cancelar to True makes
    ''' CalculaCostoTotal return at its next check, with the dataset only partly built.
    ''' </summary>
    Public Event Avance(ByVal progreso As Integer, ByRef cancelar As Boolean)
    ''' <summary>
    ''' Passed ByRef to every Avance raise, so whatever the handler writes is read right after the
    ''' event returns.
    ''' </summary>
    Private CANCELA As Boolean = False

#End Region

#Region "Métodos"

    ''' <summary>
    ''' Fills ds.CENTROS_COSTO, ds.CUENTAS (with one D_ column per center and a closing TOTAL row),
    ''' ds.ASIENTOS_COSTOS_DESTINOS and ds.INFORME_DETALLADO. It expects a dataset not filled by an
    ''' earlier run, since Columns.Add throws on a column name already present.
    ''' </summary>
    Public Sub CalculaCostoTotal(ByVal ds As DataSetListados_movimientos_costos_costo_total, ByVal tipo As Fenix_Datos_GT.mTiposGeneral.TiposCentroCostoENUM, ByRef fecha_desde As Date, ByRef fecha_hasta As Date, ByVal nivel_arbol_cuentas_hasta As Byte, ByVal nivel_centros_costo_hasta As Byte, ByRef excluir_cuentas_sin_movimientos As Boolean, ByVal lstFiltroCentrosCosto As List(Of Integer))
        RaiseEvent DescripcionProceso("Recopilando tabla de centros de costo...", 0)

        ' Must run first: the column loop and every later per-center loop iterate
        ' ds.CENTROS_COSTO.
        CALCULA_CENTROS_COSTO(ds, tipo, nivel_centros_costo_hasta, lstFiltroCentrosCosto)
        RaiseEvent DescripcionProceso("Procesando asientos de costo ...", 0)

        ' Fills ds.CUENTAS, which the allocation loop below walks.
        CALCULA_CUENTAS(ds, fecha_desde, fecha_hasta, nivel_arbol_cuentas_hasta)
        RaiseEvent DescripcionProceso("Insertando un campo por centro de costos ...", ds.CENTROS_COSTO.Count)


        ' The typed allocation table has no column for the charge's branch; ImportRow copies it by name
        ' from the allocations read, so the detail below finds the charge where it was entered.
        ds.ASIENTOS_COSTOS_DESTINOS.Columns.Add("NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS", GetType(Byte))

        ' One Decimal column per listed center, named "D_" plus its REGISTRO (center 17 gives
        ' "D_17"). The same name in all three tables lets a value be copied by name from an
        ' allocation to its detail row.
        For x As Integer = 0 To ds.CENTROS_COSTO.Count - 1
            'creo los campos para el detalle de centros de costo
            ds.CUENTAS.Columns.Add("D_" & ds.CENTROS_COSTO(x)("REGISTRO").ToString.Trim, GetType(Decimal))
            ds.ASIENTOS_COSTOS_DESTINOS.Columns.Add("D_" & ds.CENTROS_COSTO(x)("REGISTRO").ToString.Trim, GetType(Decimal))
            ds.INFORME_DETALLADO.Columns.Add("D_" & ds.CENTROS_COSTO(x)("REGISTRO").ToString.Trim, GetType(Decimal))
            'uso el evento para reportar de vuelta el progeso
            RaiseEvent Avance(x + 1, CANCELA)

            'salgo si se cancelo
            If CANCELA Then
                Exit Sub
            End If
            ' Lets the UI process pending messages, so a cancel click can reach the Avance handler
            ' during the loop.
            Application.DoEvents()
        Next

        'creo la fila de totales por centro de costo
        Dim drowCUENTA_TOTALES As DataSetListados_movimientos_costos_costo_total.CUENTASRow = ds.CUENTAS.NewCUENTASRow
        drowCUENTA_TOTALES.DESCRIPCION = "TOTAL"
        drowCUENTA_TOTALES.IMPUTABLE = False
        drowCUENTA_TOTALES.TOTAL_GASTO = 0
        drowCUENTA_TOTALES.TOTAL_COSTO = 0
        drowCUENTA_TOTALES.CODIGO = ""
        drowCUENTA_TOTALES.REGISTRO = 0
        drowCUENTA_TOTALES.CANTIDAD_REGISTROS_ASIENTOS_COSTOS_DESTINOS = 1
        ' A high sort key, so ordering by CAMPO_SORT places the totals after the account rows.
        drowCUENTA_TOTALES.CAMPO_SORT = "ZZZZZZZZZZZZ"

        ' Starts every center total at 0, so the CDec read in the account loop never meets DBNull.
        For Each drowCC As DataSetListados_movimientos_costos_costo_total.CENTROS_COSTORow In ds.CENTROS_COSTO
            drowCUENTA_TOTALES.Item("D_" & drowCC.REGISTRO) = 0
        Next

        RaiseEvent DescripcionProceso("Recopilando registros de afectación por centro de costos ...", ds.CUENTAS.Count)

        Dim ncount As Integer = 0
        For Each drowCUENTA As DataSetListados_movimientos_costos_costo_total.CUENTASRow In ds.CUENTAS
            ncount += 1
            Dim total_costo As Decimal = 0
            'para cada cantor de costo traigo el costo total y su porsentaje correspondiente

            For Each drowCC As DataSetListados_movimientos_costos_costo_total.CENTROS_COSTORow In ds.CENTROS_COSTO
                'cargo los datos en aasicosdestino
                Dim importe_costo As Decimal
                Dim cantidad_registros_asientos_costos_destinos As Integer
                ' The listed account is both the ancestor and the starting account, and the listed
                ' center is both the start and the report column. The call returns the amount and
                ' row count for the whole account and center subtree and imports the matching
                ' allocation rows. Every listed account makes this call, not only roots, so an
                ' allocation appears once for each listed account on its path, each copy tagged
                ' with that account.
                CALCULAR_ASIENTOS_COSTOS_DESTINOS(ds, drowCUENTA.REGISTRO, drowCUENTA.REGISTRO, drowCC.REGISTRO, fecha_desde, fecha_hasta, nivel_centros_costo_hasta, importe_costo, cantidad_registros_asientos_costos_destinos, drowCC.REGISTRO)
                'hago el acumulo


                If drowCUENTA.NIVEL = 0 Then
                    ' Only root accounts add to the center count, because a root's figures already
                    ' include every sub-account's rows.
                    drowCC.CANTIDAD_REGISTROS += cantidad_registros_asientos_costos_destinos
                End If

                drowCUENTA("D_" & drowCC.REGISTRO) = importe_costo

                drowCUENTA.CANTIDAD_REGISTROS_ASIENTOS_COSTOS_DESTINOS += cantidad_registros_asientos_costos_destinos
                ' Same rule for the totals row. If root 5 and its child 5.1 are both listed and
                ' 5.1 carries 300 in center 10, both rows show D_10 = 300, but the totals row adds
                ' 300 once.
                If drowCUENTA.NIVEL = 0 Then
                    drowCUENTA_TOTALES.Item("D_" & drowCC.REGISTRO) = CDec(drowCUENTA_TOTALES.Item("D_" & drowCC.REGISTRO)) + importe_costo
                End If
                total_costo += importe_costo
                RaiseEvent Avance(ncount, CANCELA)

                If CANCELA Then
                    Exit Sub
                End If
                Application.DoEvents()

            Next
            ' Sums only the listed centers, so allocations to centers outside the filter are left
            ' out and TOTAL_COSTO can differ from TOTAL_GASTO.
            drowCUENTA.TOTAL_COSTO = total_costo
            'caculo los valores totales
            If drowCUENTA.NIVEL = 0 Then
                drowCUENTA_TOTALES.TOTAL_GASTO += drowCUENTA.TOTAL_GASTO
                drowCUENTA_TOTALES.TOTAL_COSTO += total_costo
            End If
        Next
        ds.CUENTAS.AddCUENTASRow(drowCUENTA_TOTALES)

        RaiseEvent DescripcionProceso("Dando formato al informe...", ds.ASIENTOS_COSTOS_DESTINOS.Count)
        'creo el informe
        ncount = 0
        ' One connection serves the whole detail loop. Each allocation opens a reader on it in
        ' turn.
        Using cnn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnn.Open()

            For Each drowADC As DataSetListados_movimientos_costos_costo_total.ASIENTOS_COSTOS_DESTINOSRow In ds.ASIENTOS_COSTOS_DESTINOS
                ncount += 1
                'Leo los gastos
                Using cmm As New SqlClient.SqlCommand("SELECT * 
                                         FROM ASIENTOS_COSTOS_CONCEPTOS 
                                         WHERE 
                                         REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                         NUMERO_LOCAL = @NUMERO_LOCAL AND 
                                         REGISTRO = @REGISTRO", cnn)

                    cmm.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                    ' The branch value comes from the column added before the allocations were
                    ' imported.
                    cmm.Parameters.AddWithValue("@NUMERO_LOCAL", drowADC("NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS"))
                    cmm.Parameters.AddWithValue("@REGISTRO", drowADC.REGISTRO_ASIENTOS_COSTOS_CONCEPTOS)

                    Dim drr As SqlClient.SqlDataReader = cmm.ExecuteReader
                    ' The allocations were read joined to their charge on this same key, so the
                    ' charge's row is there.
                    drr.Read()

                    Dim dINFOME_DETALLADO As DataSetListados_movimientos_costos_costo_total.INFORME_DETALLADORow = ds.INFORME_DETALLADO.NewINFORME_DETALLADORow

                    dINFOME_DETALLADO.REGISTRO = drowADC.REGISTRO

                    dINFOME_DETALLADO.REGISTRO_ASIENTOS_COSTOS_CONCEPTOS = drr("REGISTRO")

                    dINFOME_DETALLADO.REGISTRO_CUENTA_ANSESTRO = drowADC.REGISTRO_CUENTA_ANSESTRO

                    dINFOME_DETALLADO.FECHA_DESTINO = drowADC.FECHA
                    ' Document number and description of the allocation itself, looked up by its
                    ' own branch and record numbers.
                    dINFOME_DETALLADO.NUMERO_COMPROBANTE_DESTINO = Fenix_Datos_GT.oASIENTOS_COSTOS_DESTINOS.SELECT_NUMERO_COMPROBANTE(drowADC.NUMERO_LOCAL, drowADC.REGISTRO)
                    dINFOME_DETALLADO.DESCRIPCION_COMPROBANTE_DESTINO = Fenix_Datos_GT.oASIENTOS_COSTOS_DESTINOS.SELECT_DESCRIPCION_COMPROBANTE(drowADC.NUMERO_LOCAL, drowADC.REGISTRO)


                    dINFOME_DETALLADO.REGISTRO_CUENTA_COSTO = drr("REGISTRO_CUENTA_COSTO")

                    dINFOME_DETALLADO.FECHA_GASTO = drr("FECHA")
                    dINFOME_DETALLADO.TIPO_MOVIMIENTO_GASTO = drr("TIPO_MOVIMIENTO")
                    dINFOME_DETALLADO.DESCRIPCION_TIPO_MOVIMIENTO_GASTO = Fenix_Datos_GT.oTIPOS_MOVIMIENTO_ASIENTOS_COSTOS_CONCEPTOS.SELECT_DESCRIPCION(CByte(drr("TIPO_MOVIMIENTO")))
                    dINFOME_DETALLADO.NUMERO_COMPROBANTE_GASTO = Fenix_Datos_GT.oASIENTOS_COSTOS_CONCEPTOS.SELECT_NUMERO_COMPROBANTE(drr("NUMERO_LOCAL"), drr("REGISTRO"))

                    dINFOME_DETALLADO.NOMBRE_PROVEEDOR = drr("NOMBRE_PROVEEDOR").ToString
                    dINFOME_DETALLADO.CODIGO_CONCEPTO = drr("CODIGO_CONCEPTO").ToString
                    dINFOME_DETALLADO.DESCRIPCION_CONCEPTO = Fenix_Datos_GT.oASIENTOS_COSTOS_CONCEPTOS.SELECT_DESCRIPCION_CONCEPTO(drr("NUMERO_LOCAL"), drr("REGISTRO"))
                    dINFOME_DETALLADO.UNIDAD_MEDIDA = Fenix_Datos_GT.oASIENTOS_COSTOS_CONCEPTOS.SELECT_UNIDAD_MEDIDA(drr("NUMERO_LOCAL"), drr("REGISTRO"))

                    dINFOME_DETALLADO.CANTIDAD = drowADC.CANTIDAD
                    dINFOME_DETALLADO.IMPORTE = drowADC.IMPORTE
                    ' Only the report center's column is set. The other D_ columns of the detail
                    ' row stay DBNull.
                    dINFOME_DETALLADO.Item("D_" & drowADC.REGISTRO_CENTRO_COSTO_INFORME) = drowADC.Item("D_" & drowADC.REGISTRO_CENTRO_COSTO_INFORME)
                    ds.INFORME_DETALLADO.AddINFORME_DETALLADORow(dINFOME_DETALLADO)
                    ' Closed before the next row's ExecuteReader, because a SqlConnection allows
                    ' one open reader unless MARS is enabled.
                    drr.Close()
                End Using

                RaiseEvent Avance(ncount, CANCELA)

                If CANCELA Then
                    Exit Sub
                End If
                Application.DoEvents()
            Next
        End Using

    End Sub

    ''' <summary>
    ''' Walks each root account, in code order, starting at level 0 with zeroed accumulators.
    ''' </summary>
    Public Sub CALCULA_CUENTAS(ByVal ds As DataSetListados_movimientos_costos_costo_total, ByVal fecha_desde As Date, ByVal fecha_hasta As Date, ByVal nivel_arbol_cuentas_hasta As Byte)
        Dim dt As New DataTable

        Using da As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_CUENTAS_COSTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_CODIGO_SUPERIOR IS NULL ORDER BY CODIGO", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
            da.Fill(dt)
        End Using

        For x As Integer = 0 To dt.Rows.Count - 1
            CALCULA_CUENTAS_HIJOS(ds, dt(x)("REGISTRO"), fecha_desde, fecha_hasta, nivel_arbol_cuentas_hasta, 0, 0, 0)
        Next

    End Sub

    ''' <summary>
    ''' Post-order walk of the account tree. The local-charge count and amount of the subtree come
    ''' back through cantidad_registros and total_gasto, and a CUENTAS row is added after the
    ''' children are done.
    ''' </summary>
    Private Sub CALCULA_CUENTAS_HIJOS(ByVal ds As DataSetListados_movimientos_costos_costo_total, ByVal registro_cuenta_costo As Integer, ByVal fecha_desde As Date, ByVal fecha_hasta As Date, ByVal nivel_arbol_cuentas_hasta As Integer, ByRef cantidad_registros As Integer, ByRef total_gasto As Decimal, ByVal nivel As Byte)
        Dim n As Integer = 0
        Dim Importe_Cargos_Locales As Decimal = 0
        Dim dt As New DataTable
        'busco las siguiente cuenta
        Using da As New SqlClient.SqlDataAdapter("SELECT REGISTRO 
                                      FROM TABLA_CUENTAS_COSTOS 
                                      WHERE 
                                      REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                      REGISTRO_CODIGO_SUPERIOR = @REGISTRO_CODIGO_SUPERIOR
                                      ORDER BY 
                                      CODIGO", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CODIGO_SUPERIOR", registro_cuenta_costo)
            da.Fill(dt)
        End Using
        'si existen mas cueantas
        If dt.Rows.Count > 0 Then
            For Each drow As DataRow In dt.Rows
                ' The child writes its results into the shared ByRef variables, which are read
                ' right after the call, before the next sibling overwrites them. Children with 2
                ' charges for 150 and 3 charges for 50 give the parent 5 and 200.
                CALCULA_CUENTAS_HIJOS(ds, drow.Item("REGISTRO"), fecha_desde, fecha_hasta, nivel_arbol_cuentas_hasta, cantidad_registros, total_gasto, nivel + 1)
                n = n + cantidad_registros 'acumulo la cantidad de registros de la cuenta
                Importe_Cargos_Locales += 
                total_gasto
            Next
            cantidad_registros = n
        Else
            Using cnn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cnn.Open()
                ' Only accounts without children are queried, counting CargoLocal charges with
                ' both date bounds inclusive. The aggregates always return one row, with 0 and 0
                ' when nothing matches, so the Read below has data.
                Using cmm As New SqlClient.SqlCommand("SELECT 
                                         ISNULL(COUNT(*), 0) AS CANTIDAD_REGISTROS, 
                                         ISNULL(SUM(IMPORTE), 0) AS TOTAL_IMPORTE 
                                         FROM ASIENTOS_COSTOS_CONCEPTOS 
                                         WHERE 
                                         REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                         REGISTRO_CUENTA_COSTO = @REGISTRO_CUENTA_COSTO AND 
                                         TIPO_MOVIMIENTO = " & CByte(Fenix_Datos_GT.mTiposGeneral.TiposMovimientosAsientosCostosConceptosENUM.CargoLocal) & " AND 
                                         FECHA >= @FECHA_DESDE AND 
                                         FECHA <= @FECHA_HASTA", cnn)

                    cmm.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                    cmm.Parameters.AddWithValue("@REGISTRO_CUENTA_COSTO", registro_cuenta_costo)
                    cmm.Parameters.AddWithValue("@FECHA_DESDE", fecha_desde)
                    cmm.Parameters.AddWithValue("@FECHA_HASTA", fecha_hasta)
                    Dim drr As SqlClient.SqlDataReader = cmm.ExecuteReader
                    drr.Read()
                    cantidad_registros = drr("CANTIDAD_REGISTROS")
                    Importe_Cargos_Locales = drr("TOTAL_IMPORTE")
                    drr.Close()
                End Using
            End Using
        End If
        ' Hands this subtree's amount back to the caller's variable.
        total_gasto = Importe_Cargos_Locales

        ' Deeper levels are still walked and summed; they just get no row of their own. Because of
        ' post-order, children enter CUENTAS before their parent, and CAMPO_SORT supplies the
        ' display order.
        If nivel <= nivel_arbol_cuentas_hasta Then

            Using cnn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cnn.Open()
                Using cmm As New SqlClient.SqlCommand("SELECT * FROM TABLA_CUENTAS_COSTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", cnn)
                    cmm.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                    cmm.Parameters.AddWithValue("@REGISTRO", registro_cuenta_costo)
                    Dim drowCUENTA As DataSetListados_movimientos_costos_costo_total.CUENTASRow = ds.CUENTAS.NewCUENTASRow
                    Dim drr As SqlClient.SqlDataReader = cmm.ExecuteReader
                    drr.Read()
                    drowCUENTA.REGISTRO = drr("REGISTRO")
                    drowCUENTA.CODIGO = drr("CODIGO").ToString
                    drowCUENTA.DESCRIPCION = drr("DESCRIPCION").ToString
                    drowCUENTA.IMPUTABLE = drr("IMPUTABLE")
                    drowCUENTA.CANTIDAD_REGISTROS_ASIENTOS_COSTOS_CONCEPTOS = cantidad_registros
                    drowCUENTA.TOTAL_GASTO = total_gasto
                    drowCUENTA.TOTAL_COSTO = 0
                    drowCUENTA.NIVEL = nivel
                    ' Integer.MinValue from this lookup is treated as "no parent".
                    Dim registro_cuenta_superior As Integer = Fenix_Datos_GT.oTABLA_CUENTAS_COSTOS.SELECT_REGISTRO_CODIGO_SUPERIOR(registro_cuenta_costo)
                    If registro_cuenta_superior <> Integer.MinValue Then
                        ' Parent code padded or cut to 12 characters, then a space, then the
                        ' account's own code. Parent "5.1" and own "5.1.02" give "5.1" plus nine
                        ' spaces, a space, and "5.1.02".
                        drowCUENTA.CAMPO_SORT = (Fenix_Datos_GT.oTABLA_CUENTAS_COSTOS.SELECT_CODIGO(registro_cuenta_superior) & Space(12)).Substring(0, 12) & " " & drr("CODIGO").ToString
                    Else
                        drowCUENTA.CAMPO_SORT = drr("CODIGO").ToString
                    End If

                    ds.CUENTAS.AddCUENTASRow(drowCUENTA)
                    drr.Close()
                End Using
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Descends the account tree from registro_cuenta and queries allocations only at accounts
    ''' without children. registro_cuenta_ansestro and registro_centro_costo_informe pass through
    ''' unchanged, so every imported row keeps the listed account and center it is reported under.
    ''' </summary>
    Private Sub CALCULAR_ASIENTOS_COSTOS_DESTINOS(ByVal ds As DataSetListados_movimientos_costos_costo_total, ByVal registro_cuenta_ansestro As Integer, ByRef registro_cuenta As Integer, ByRef registro_centro_costo As Integer, ByRef fecha_desde As Date, ByRef fecha_hasta As Date, ByVal nivel_arbol_centros_costos_hasta As Integer, ByRef importe_costo As Decimal, ByRef cantidad_registros_asientos_costos_destinos As Integer, ByRef registro_centro_costo_informe As Integer)
        Dim total_costo As Decimal = 0
        Dim n As Integer = 0
        Using da As New SqlClient.SqlDataAdapter("SELECT REGISTRO FROM TABLA_CUENTAS_COSTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_CODIGO_SUPERIOR = @REGISTRO_CODIGO_SUPERIOR", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CODIGO_SUPERIOR", registro_cuenta)
            Dim dt As New DataTable
            da.Fill(dt)
            If dt.Rows.Count > 0 Then
                For x As Integer = 0 To dt.Rows.Count - 1
                    ' importe_costo and the count are reused as the child's outputs and added up
                    ' before the next child call.
                    CALCULAR_ASIENTOS_COSTOS_DESTINOS(ds, registro_cuenta_ansestro, dt.Rows(x).Item("REGISTRO"), registro_centro_costo, fecha_desde, fecha_hasta, nivel_arbol_centros_costos_hasta, importe_costo, cantidad_registros_asientos_costos_destinos, registro_centro_costo_informe)
                    total_costo = total_costo + importe_costo
                    n = n + cantidad_registros_asientos_costos_destinos
                Next
            Else
                ' At a leaf account, the center walk writes its total and count straight into
                ' total_costo and n.
                CALCULAR_ASIENTOS_COSTOS_DESTINOS_INSERT(ds, registro_cuenta_ansestro, registro_cuenta, registro_centro_costo, fecha_desde, fecha_hasta, total_costo, n, registro_centro_costo_informe)
            End If
        End Using
        importe_costo = total_costo
        cantidad_registros_asientos_costos_destinos = n

    End Sub
    ''' <summary>
    ''' Descends the center tree below registro_centro_costo, selecting children by parent only, and
    ''' reads allocations only at centers without children. Every row found is filed under the fixed
    ''' report center: if center 10 has leaf children 11 and 12 holding 100 and 40, the result is
    ''' 140 with 2 rows, each copy carrying its amount in D_10.
    ''' </summary>
    Private Sub CALCULAR_ASIENTOS_COSTOS_DESTINOS_INSERT(ByVal ds As DataSetListados_movimientos_costos_costo_total, ByVal registro_cuenta_ancestro As Integer, ByRef registro_cuenta As Integer, ByRef registro_centro_costo As Integer, ByRef fecha_desde As Date, ByRef fecha_hasta As Date, ByRef total_costo As Decimal, ByRef cantidad_registros_asientos_costos_destinos As Integer, ByRef registro_centro_costo_informe As Integer)
        Dim Importe_Destino_Local As Decimal = 0
        Dim n As Integer = 0
        Dim dt As New DataTable
        'busco los hijos de la cuenta
        Using da As New SqlClient.SqlDataAdapter("SELECT * 
                                      FROM TABLA_CENTROS_COSTO 
                                      WHERE 
                                      REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                      REGISTRO_CODIGO_SUPERIOR = @REGISTRO_CODIGO_SUPERIOR", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CODIGO_SUPERIOR", registro_centro_costo)
            da.Fill(dt)
        End Using
        'si existen centros de costo hijos
        If dt.Rows.Count > 0 Then
            For Each drow As DataRow In dt.Rows
                CALCULAR_ASIENTOS_COSTOS_DESTINOS_INSERT(ds, registro_cuenta_ancestro, registro_cuenta, drow.Item("REGISTRO"), fecha_desde, fecha_hasta, total_costo, cantidad_registros_asientos_costos_destinos, registro_centro_costo_informe)

                ' total_costo and the count hold the child's result here and are accumulated
                ' before the next child overwrites them.
                Importe_Destino_Local += total_costo
                n = n + cantidad_registros_asientos_costos_destinos
            Next
        Else

            Using cnn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cnn.Open()

                ' Keeps allocations of this leaf center whose charge is posted to the leaf
                ' account, with the allocation date inside both inclusive bounds.
                Dim sql As String = "SELECT ASIENTOS_COSTOS_DESTINOS.*  FROM ASIENTOS_COSTOS_DESTINOS INNER JOIN ASIENTOS_COSTOS_CONCEPTOS ON ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUIT = ASIENTOS_COSTOS_DESTINOS.REGISTRO_CUIT AND ASIENTOS_COSTOS_CONCEPTOS.NUMERO_LOCAL = ASIENTOS_COSTOS_DESTINOS.NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS AND ASIENTOS_COSTOS_CONCEPTOS.REGISTRO = ASIENTOS_COSTOS_DESTINOS.REGISTRO_ASIENTOS_COSTOS_CONCEPTOS WHERE ASIENTOS_COSTOS_DESTINOS.REGISTRO_CUIT = @REGISTRO_CUIT AND ASIENTOS_COSTOS_DESTINOS.REGISTRO_CENTRO_COSTO = @REGISTRO_CENTRO_COSTO AND ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUENTA_COSTO = @REGISTRO_CUENTA_COSTO AND ASIENTOS_COSTOS_DESTINOS.FECHA >= @FECHA_DESDE AND ASIENTOS_COSTOS_DESTINOS.FECHA <= @FECHA_HASTA"

                'busco los movientos directos los movimeintos de acuerdo a los filtros
                Using da As New SqlClient.SqlDataAdapter(sql, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CENTRO_COSTO", registro_centro_costo)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUENTA_COSTO", registro_cuenta)
                    da.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", fecha_desde)
                    da.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", fecha_hasta)

                    ' A separate typed table, so the rows can be tagged before they are copied
                    ' into the dataset.
                    Dim drowCUT As New DataSetListados_movimientos_costos_costo_total.ASIENTOS_COSTOS_DESTINOSDataTable
                    da.Fill(drowCUT)
                    'calculo la cantidad de registros, el importe y el nuevo valor de la relación

                    For Each drowASIENTOS_COSTOS_DESTINOS As DataSetListados_movimientos_costos_costo_total.ASIENTOS_COSTOS_DESTINOSRow In drowCUT
                        drowASIENTOS_COSTOS_DESTINOS.REGISTRO_CENTRO_COSTO_INFORME = registro_centro_costo_informe
                        drowASIENTOS_COSTOS_DESTINOS.REGISTRO_CUENTA_ANSESTRO = registro_cuenta_ancestro
                        ' ImportRow appends the copy at the end, so Rows.Count - 1 addresses it.
                        ' Its D_ column must already exist, which CalculaCostoTotal ensures by
                        ' creating all center columns first.
                        ds.ASIENTOS_COSTOS_DESTINOS.ImportRow(drowASIENTOS_COSTOS_DESTINOS)
                        'actualizo el detalle por centro de costos
                        ds.ASIENTOS_COSTOS_DESTINOS(ds.ASIENTOS_COSTOS_DESTINOS.Rows.Count - 1).Item("D_" & registro_centro_costo_informe) = drowASIENTOS_COSTOS_DESTINOS.IMPORTE
                        'acumulo  
                        Importe_Destino_Local += drowASIENTOS_COSTOS_DESTINOS.IMPORTE
                    Next
                    ' Count of rows read at this leaf, returned with the summed amount.
                    n = drowCUT.Count
                End Using
            End Using
        End If
        total_costo = Importe_Destino_Local
        cantidad_registros_asientos_costos_destinos = n

    End Sub

    ''' <summary>
    ''' Rebuilds the list of report centers of the given type, starting from root centers in code
    ''' order. Only REGISTRO values in lstFiltroCentrosCosto are kept. With an empty list no D_
    ''' columns are made and every account ends with TOTAL_COSTO 0.
    ''' </summary>
    Private Sub CALCULA_CENTROS_COSTO(ByVal ds As DataSetListados_movimientos_costos_costo_total, ByVal tipo As Fenix_Datos_GT.mTiposGeneral.TiposCentroCostoENUM, ByVal nivel_hasta_centros_costo As Byte, lstFiltroCentrosCosto As List(Of Integer))
        ds.CENTROS_COSTO.Clear()
        'recorro todos los centros de costo
        Using da As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_CENTROS_COSTO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO = @TIPO AND REGISTRO_CODIGO_SUPERIOR IS NULL ORDER BY CODIGO", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@TIPO", tipo)

            Dim dt As New DataTable

            da.Fill(dt)

            'hasta el nivel 0 no muestro la columna del detalle
            If nivel_hasta_centros_costo = 0 Then
                ' At depth 0 the root centers themselves become the columns.
                For Each drow As DataRow In dt.Rows
                    'solo agrego si la entidad ESTA tildada en el filtro
                    If lstFiltroCentrosCosto.Contains(drow.Item("REGISTRO")) Then
                        'creo la columna del detalle
                        Dim drowCENTROS_COSTO As DataSetListados_movimientos_costos_costo_total.CENTROS_COSTORow = ds.CENTROS_COSTO.NewCENTROS_COSTORow
                        drowCENTROS_COSTO.REGISTRO = drow.Item("REGISTRO")
                        ds.CENTROS_COSTO.AddCENTROS_COSTORow(drowCENTROS_COSTO)
                    End If
                Next
            Else

                For Each drow As DataRow In dt.Rows
                    ' Deeper depths start the walk at level 1 under each root.
                    CALCULA_CENTROS_COSTO_HIJOS(ds, tipo, drow.Item("REGISTRO"), nivel_hasta_centros_costo, 1, lstFiltroCentrosCosto)
                Next
            End If
        End Using
    End Sub

    Private Sub CALCULA_CENTROS_COSTO_HIJOS(ByVal ds As DataSetListados_movimientos_costos_costo_total, ByVal tipo As Fenix_Datos_GT.mTiposGeneral.TiposCentroCostoENUM, ByVal registro_centro_costo As Integer, ByRef nivel_arbol_centros_costos_hasta As Byte, ByVal nivel As Byte, lstFiltroCentrosCosto As List(Of Integer))
        ' Counted over all children of this center, while the list read below keeps only children
        ' of the requested type.
        Dim n_hijos As Integer

        Using cnn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnn.Open()
            Using cmm As New SqlClient.SqlCommand("SELECT COUNT(*) FROM TABLA_CENTROS_COSTO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_CODIGO_SUPERIOR = @REGISTRO_CODIGO_SUPERIOR", cnn)
                cmm.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                cmm.Parameters.AddWithValue("@REGISTRO_CODIGO_SUPERIOR", registro_centro_costo)
                n_hijos = cmm.ExecuteScalar
            End Using
        End Using

        Using da As New SqlClient.SqlDataAdapter("SELECT REGISTRO 
                                      FROM TABLA_CENTROS_COSTO 
                                      WHERE 
                                      REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                      TIPO = @TIPO AND 
                                      REGISTRO_CODIGO_SUPERIOR = @REGISTRO_CODIGO_SUPERIOR 
                                      ORDER BY CODIGO", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@TIPO", tipo)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CODIGO_SUPERIOR", registro_centro_costo)
            Dim dt_hijos As New DataTable
            da.Fill(dt_hijos)
            'si llegé al rango de los centros de costo pedidos o ya es un centro de costo sin hijos
            If nivel = nivel_arbol_centros_costos_hasta Or n_hijos = 0 Then
                For Each drow_hijos As DataRow In dt_hijos.Rows
                    'solo agrego si la entidad ESTA tildada en el filtro
                    If lstFiltroCentrosCosto.Contains(drow_hijos.Item("REGISTRO")) Then
                        Dim drowCC As DataSetListados_movimientos_costos_costo_total.CENTROS_COSTORow = ds.CENTROS_COSTO.NewCENTROS_COSTORow
                        drowCC.REGISTRO = drow_hijos.Item("REGISTRO")
                        ds.CENTROS_COSTO.AddCENTROS_COSTORow(drowCC)
                    End If
                Next
            Else
                For Each drow_hijos As DataRow In dt_hijos.Rows
                    CALCULA_CENTROS_COSTO_HIJOS(ds, tipo, drow_hijos.Item("REGISTRO"), nivel_arbol_centros_costos_hasta, nivel + 1, lstFiltroCentrosCosto)
                Next
            End If
        End Using
    End Sub

#End Region


End Class
