' Plans requirements cycle by cycle for the current company's sale items. PRM empties the shared
' dataset and Init adds one STOCK row per item with its computed real stock. PRM then walks each
' cycle and each item flagged for planning: it compares open demand falling due in the cycle with
' a projected stock, rounds any shortage up to the item's lot and sets order and need dates.
' PRM_MATERIALES then spreads that plan down the item's structure, recursively, into its
' materials. STOCK rows carry running ingress and egress totals from one cycle to the next, so
' cycles are planned in date order, and the PARAMETRO fields must be set before PRM is called.
Imports Fenix_Datos_GT

Public Class oMovimientos_produccion_prm

    ''' <summary>
    ''' The dataset is shared: PRM clears it and Init loads the stock again on each run.
    ''' </summary>
    Public Shared dsPRM As DataSetMovimientos_produccion_prm = New DataSetMovimientos_produccion_prm

    ''' <summary>
    ''' Start of the first cycle; each later cycle begins PARAMETRO_DIAS_X_CICLO days after the one
    ''' before.
    ''' </summary>
    Public Shared PARAMETRO_FECHA_DESDE As Date
    Public Shared PARAMETRO_FECHA_HASTA As Date
    ''' <summary>
    ''' Length of a cycle in days, and also the width of the window just before each cycle in which
    ''' production and purchase orders are counted.
    ''' </summary>
    Public Shared PARAMETRO_DIAS_X_CICLO As Integer
    ''' <summary>
    ''' Number of cycles planned; zero or less plans none, though Init still runs.
    ''' </summary>
    Public Shared PARAMETRO_CANTIDAD_CICLOS As Integer

    ''' <summary>
    ''' Adds one STOCK row per company item, found later by CODIGO, with STOCK_REAL from
    ''' oASIENTOS_STOCK_ITEMS.CALCULAR_STOCK; it adds without clearing, so PRM clears the dataset
    ''' first.
    ''' </summary>
    Public Shared Sub Init()
        Using oConn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConn.Open()
            Using oCmd As New SqlClient.SqlCommand("SELECT * " &
                                                   "FROM TABLA_ITEMS_VENTA " &
                                                   "WHERE REGISTRO_CUIT = @REGISTRO_CUIT " &
                                                   "ORDER BY CODIGO", oConn)
                oCmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                Dim oDR As SqlClient.SqlDataReader = oCmd.ExecuteReader
                While oDR.Read
                    Dim oNewRow As DataSetMovimientos_produccion_prm.STOCKRow = dsPRM.STOCK.NewSTOCKRow
                    oNewRow.CODIGO = oDR("CODIGO").ToString
                    oNewRow.DESCRIPCION = oDR("DESCRIPCION").ToString
                    oNewRow.STOCK_REAL = oASIENTOS_STOCK_ITEMS.CALCULAR_STOCK(oDR("CODIGO").ToString)
                    ' Both totals start at zero and change only as PRM and PRM_MATERIALES plan
                    ' cycles.
                    oNewRow.CANTIDAD_INGRESO = Decimal.Zero
                    oNewRow.CANTIDAD_EGRESO = Decimal.Zero
                    dsPRM.STOCK.AddSTOCKRow(oNewRow)
                End While
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Replans every cycle from scratch and leaves the result in dsPRM.PRM, one row per cycle start
    ''' F1 and item code.
    ''' </summary>
    Public Shared Sub PRM()

        ' Each run plans again from the current stock.
        dsPRM.Clear()
        Init()

        ' This connection stays open across all cycles and serves each demand query;
        ' PRM_MATERIALES opens its own.
        Using oConn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConn.Open()

            Dim oDT As New DataTable
            ' Only items flagged for requirement planning drive the loop; other items enter the
            ' plan only as materials of these.
            Dim sSQL As String = "SELECT 
                                                CODIGO 
                                                FROM TABLA_ITEMS_VENTA 
                                                WHERE 
                                                REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                                PLANIFICAR_REQUERIMIENTOS = 1 
                                                ORDER BY CODIGO"
            Using oDA As New SqlClient.SqlDataAdapter(sSQL, oConn)
                oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                oDA.Fill(oDT)
            End Using

            For i As Integer = 0 To oMovimientos_produccion_prm.PARAMETRO_CANTIDAD_CICLOS - 1

                ' Cycle i spans f1 to f2 inclusive: with 7 days per cycle, cycle 2 runs from day
                ' 14 to day 20 after PARAMETRO_FECHA_DESDE.
                Dim f1 As Date = oMovimientos_produccion_prm.PARAMETRO_FECHA_DESDE.AddDays(oMovimientos_produccion_prm.PARAMETRO_DIAS_X_CICLO * i)
                Dim f2 As Date = f1.AddDays(oMovimientos_produccion_prm.PARAMETRO_DIAS_X_CICLO - 1)

                For j As Integer = 0 To oDT.Rows.Count - 1

                    Dim mCodigoMaestro As String = oDT.Rows(j)("CODIGO").ToString

                    ' Orders are asked for over the window just before f1, from one cycle length
                    ' back through the day before f1, and they add to the stock that meets this
                    ' cycle's demand.
                    Dim mCantidadOrdenesProduccion As Decimal = oORDENES_PRODUCCION.SELECT_CANTIDAD_ORDENES(mCodigoMaestro, f1.AddDays(-oMovimientos_produccion_prm.PARAMETRO_DIAS_X_CICLO), f1.AddDays(-1))
                    Dim mCantidadOrdenesCompra As Decimal = oCOMPRAS_ORDENES_COMPRA_ITEMS.SELECT_CANTIDAD_ORDENES(mCodigoMaestro, f1.AddDays(-oMovimientos_produccion_prm.PARAMETRO_DIAS_X_CICLO), f1.AddDays(-1))
                    ' Lot size and replenishment time of the item, used to round the shortage up
                    ' and to set the order date.
                    Dim mLote As Decimal = oTABLA_ITEMS_VENTA.SELECT_LOTE_PEDIDO(mCodigoMaestro)
                    Dim mTiempoSeguridad As Integer = oTABLA_ITEMS_VENTA.SELECT_TIEMPO_REPOSICION(mCodigoMaestro)

                    ' Init, at the start of PRM, has loaded every item's stock.
                    Dim oSTOCK As DataSetMovimientos_produccion_prm.STOCKRow = oMovimientos_produccion_prm.dsPRM.STOCK.FindByCODIGO(mCodigoMaestro)

                    ' Demand is the open quantity of order lines (ordered minus imputed minus
                    ' cancelled) whose order falls due between f1 and f2; grouping on the single
                    ' code gives at most one row, so the loop below runs once or not at all.
                    Dim sSQL_CANTIDAD_NECESARIA As String = "SELECT 
                                                         VENTAS_PEDIDOS_ITEMS.CODIGO, 
                                                         SUM(VENTAS_PEDIDOS_ITEMS.CANTIDAD - VENTAS_PEDIDOS_ITEMS.CANTIDAD_IMPUTADO - VENTAS_PEDIDOS_ITEMS.CANTIDAD_ANULADO) AS CANTIDAD_PEDIDOS 
                                                         FROM VENTAS_PEDIDOS_ITEMS 
                                                         INNER JOIN VENTAS_PEDIDOS ON VENTAS_PEDIDOS.REGISTRO_CUIT = VENTAS_PEDIDOS_ITEMS.REGISTRO_CUIT AND VENTAS_PEDIDOS.NUMERO_LOCAL = VENTAS_PEDIDOS_ITEMS.NUMERO_LOCAL AND VENTAS_PEDIDOS.REGISTRO = VENTAS_PEDIDOS_ITEMS.REGISTRO 
                                                         WHERE 
                                                         VENTAS_PEDIDOS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                                         VENTAS_PEDIDOS_ITEMS.CODIGO = @CODIGO AND 
                                                         VENTAS_PEDIDOS.FECHA_VENCIMIENTO >= @F1 AND 
                                                         VENTAS_PEDIDOS.FECHA_VENCIMIENTO <= @F2 
                                                         GROUP BY VENTAS_PEDIDOS_ITEMS.CODIGO"

                    Using oCmd As New SqlClient.SqlCommand(sSQL_CANTIDAD_NECESARIA, oConn)
                        oCmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        oCmd.Parameters.AddWithValue("@CODIGO", mCodigoMaestro)
                        oCmd.Parameters.AddWithValue("@F1", f1)
                        oCmd.Parameters.AddWithValue("@F2", f2)

                        Dim oDR As SqlClient.SqlDataReader = oCmd.ExecuteReader
                        While oDR.Read

                            Dim oPRM As DataSetMovimientos_produccion_prm.PRMRow = oMovimientos_produccion_prm.dsPRM.PRM.FindByF1CODIGO(f1, mCodigoMaestro)

                            ' A new row is built for this cycle and item; CANTIDAD_ORDENES keeps
                            ' the window's orders apart from the demand.
                            oPRM = oMovimientos_produccion_prm.dsPRM.PRM.NewPRMRow
                            oPRM.F1 = f1
                            oPRM.CODIGO = mCodigoMaestro
                            oPRM.DESCRIPCION = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(mCodigoMaestro, Nothing)
                            oPRM.CANTIDAD_ORDENES = mCantidadOrdenesProduccion + mCantidadOrdenesCompra
                            oPRM.CANTIDAD_PEDIDOS = CDec(oDR("CANTIDAD_PEDIDOS"))
                            ' Projected stock is real stock plus all that earlier cycles brought
                            ' in, minus all they consumed, plus this window's orders. Example:
                            ' STOCK_REAL 50 with no earlier cycles and orders 10 gives 60.
                            oPRM.STOCK = oSTOCK.STOCK_REAL + oSTOCK.CANTIDAD_INGRESO - oSTOCK.CANTIDAD_EGRESO + mCantidadOrdenesProduccion + mCantidadOrdenesCompra

                            ' The row is added before its shortage and plan are set; later
                            ' assignments still land on it, since it is the same row object now
                            ' held in the table.
                            oMovimientos_produccion_prm.dsPRM.PRM.AddPRMRow(oPRM)

                            ' Shortage is demand above projected stock and is never negative:
                            ' demand 85 against stock 60 gives 25.
                            If oPRM.CANTIDAD_PEDIDOS >= oPRM.STOCK Then
                                oPRM.CANTIDAD_FALTANTE = oPRM.CANTIDAD_PEDIDOS - oPRM.STOCK
                            Else
                                oPRM.CANTIDAD_FALTANTE = Decimal.Zero
                            End If

                            If oPRM.CANTIDAD_FALTANTE <> Decimal.Zero Then
                                ' The shortage is rounded up to a whole number of lots; mLote must
                                ' be nonzero, as Decimal Mod by zero throws. With lot 10, a
                                ' shortage of 25 gives 30 and a shortage of 20 stays 20.
                                If oPRM.CANTIDAD_FALTANTE Mod mLote = Decimal.Zero Then
                                    oPRM.CANTIDAD_PLANIFICADA = Fix(oPRM.CANTIDAD_FALTANTE / mLote) * mLote
                                Else
                                    oPRM.CANTIDAD_PLANIFICADA = (Fix(oPRM.CANTIDAD_FALTANTE / mLote) + 1) * mLote
                                End If
                                ' The order date is the replenishment time before the cycle start;
                                ' both dates stay unset when nothing is planned.
                                oPRM.FECHA_ORDEN = f1.AddDays(-mTiempoSeguridad)
                                oPRM.FECHA_NECESIDAD = f1
                            Else
                                oPRM.CANTIDAD_PLANIFICADA = Decimal.Zero
                            End If

                            ' Running totals for the next cycle: in the example, ingress grows by
                            ' orders 10 plus plan 30 to 40 and egress by demand 85, so the next
                            ' cycle starts from 50 + 40 - 85 = 5 before its own orders.
                            oSTOCK.CANTIDAD_INGRESO = oSTOCK.CANTIDAD_INGRESO + mCantidadOrdenesProduccion + mCantidadOrdenesCompra + oPRM.CANTIDAD_PLANIFICADA : oSTOCK.CANTIDAD_EGRESO += oPRM.CANTIDAD_PEDIDOS
                        End While
                        ' With no demand in the cycle no row is added, but the window's orders still carry over.
                        If Not oDR.HasRows Then oSTOCK.CANTIDAD_INGRESO += mCantidadOrdenesProduccion + mCantidadOrdenesCompra
                        oDR.Close()
                    End Using

                    ' Runs for every flagged item in each cycle, with or without demand; with no
                    ' row the materials get a need of zero but still get rows of their own.
                    PRM_MATERIALES(f1, mCodigoMaestro)
                Next
            Next

        End Using

    End Sub

    ''' <summary>
    ''' Spreads a parent's planned quantity for cycle f1 over its structure rows, plans each
    ''' material the way PRM plans an item, then recurses with the material as parent, so needs
    ''' reach every level of the structure.
    ''' </summary>
    Private Shared Sub PRM_MATERIALES(f1 As Date, codigo_maestro As String, Optional planificada_antes As Decimal = 0)

        Dim oMaestro As DataSetMovimientos_produccion_prm.PRMRow = oMovimientos_produccion_prm.dsPRM.PRM.FindByF1CODIGO(f1, codigo_maestro)
        ' A parent with no row in this cycle has nothing planned. A parent met again in the cycle passes
        ' only what its plan grew, since its materials already hold the need of its earlier plan.
        Dim cantidad_planificada As Decimal = If(oMaestro Is Nothing, Decimal.Zero, oMaestro.CANTIDAD_PLANIFICADA) - planificada_antes

        Dim oEstructura As New DataTable
        ' The connection is closed before the materials are processed, so the recursion does not
        ' hold connections open.
        Using oConn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConn.Open()
            Dim sSQL As String = "SELECT * 
                              From TABLA_ITEMS_VENTA_ESTRUCTURA
                              WHERE
                              REGISTRO_CUIT = @REGISTRO_CUIT AND 
                              CODIGO = @CODIGO"
            Using oDA As New SqlClient.SqlDataAdapter(sSQL, oConn)
                oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                oDA.SelectCommand.Parameters.AddWithValue("@CODIGO", codigo_maestro)
                oDA.Fill(oEstructura)
            End Using
        End Using

        ' A parent with no structure rows ends the recursion on this branch.
        For Each oDR As DataRow In oEstructura.Rows

            Dim codigo_material As String = oDR("CODIGO_MATERIA_PRIMA").ToString

            ' Need is the parent's plan times the structure quantity per unit: a plan of 30 with
            ' CANTIDAD 2 needs 60.
            Dim mCantidadNecesaria As Decimal = cantidad_planificada * CDec(oDR("CANTIDAD"))

            Dim mLote As Decimal = oTABLA_ITEMS_VENTA.SELECT_LOTE_PEDIDO(codigo_material)
            Dim mTiempoSeguridad As Integer = oTABLA_ITEMS_VENTA.SELECT_TIEMPO_REPOSICION(codigo_material)

            ' The same previous-window orders PRM uses for items, so a material's projected stock
            ' is built the same way.
            Dim mCantidadOrdenesProduccion As Decimal = oORDENES_PRODUCCION.SELECT_CANTIDAD_ORDENES(codigo_material, f1.AddDays(-oMovimientos_produccion_prm.PARAMETRO_DIAS_X_CICLO), f1.AddDays(-1))
            Dim mCantidadOrdenesCompra As Decimal = oCOMPRAS_ORDENES_COMPRA_ITEMS.SELECT_CANTIDAD_ORDENES(codigo_material, f1.AddDays(-oMovimientos_produccion_prm.PARAMETRO_DIAS_X_CICLO), f1.AddDays(-1))

            ' The material is expected to have a STOCK row from Init, which loads every item of
            ' the company.
            Dim oSTOCK As DataSetMovimientos_produccion_prm.STOCKRow = dsPRM.STOCK.FindByCODIGO(codigo_material)

            ' From here oMaestro is the material's own row in this cycle.
            Dim mPlanificadaAntes As Decimal = Decimal.Zero
            oMaestro = dsPRM.PRM.FindByF1CODIGO(f1, codigo_material)
            If oMaestro Is Nothing Then
                ' First visit in this cycle: the row starts with no demand of its own, so its
                ' demand is only what parents need.
                oMaestro = dsPRM.PRM.NewPRMRow
                oMaestro.F1 = f1
                oMaestro.CODIGO = codigo_material
                oMaestro.DESCRIPCION = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(codigo_material, Nothing)
                oMaestro.CANTIDAD_ORDENES = mCantidadOrdenesProduccion + mCantidadOrdenesCompra
                oMaestro.CANTIDAD_PEDIDOS = Decimal.Zero
                dsPRM.PRM.AddPRMRow(oMaestro)
            Else
                ' A material met again in this cycle takes back from the running totals what its row
                ' added before, so that the line below counts its orders, plan and demand once.
                mPlanificadaAntes = oMaestro.CANTIDAD_PLANIFICADA
                oSTOCK.CANTIDAD_INGRESO = oSTOCK.CANTIDAD_INGRESO - mCantidadOrdenesProduccion - mCantidadOrdenesCompra - mPlanificadaAntes : oSTOCK.CANTIDAD_EGRESO -= oMaestro.CANTIDAD_PEDIDOS
            End If

            ' Demand accumulates over all parents met in this cycle: a second parent needing 20
            ' more raises 60 to 80.
            oMaestro.CANTIDAD_PEDIDOS += mCantidadNecesaria
            ' With this row's earlier share taken out of the running totals, the stock here starts
            ' from the same base the first visit saw.
            oMaestro.STOCK = oSTOCK.STOCK_REAL + oSTOCK.CANTIDAD_INGRESO - oSTOCK.CANTIDAD_EGRESO + mCantidadOrdenesProduccion + mCantidadOrdenesCompra

            If oMaestro.CANTIDAD_PEDIDOS >= oMaestro.STOCK Then
                oMaestro.CANTIDAD_FALTANTE = oMaestro.CANTIDAD_PEDIDOS - oMaestro.STOCK
            Else
                oMaestro.CANTIDAD_FALTANTE = Decimal.Zero
            End If

            If oMaestro.CANTIDAD_FALTANTE <> Decimal.Zero Then
                ' Same lot rounding as in PRM, recomputed on the whole accumulated demand, not
                ' only the added part.
                If oMaestro.CANTIDAD_FALTANTE Mod mLote = Decimal.Zero Then
                    oMaestro.CANTIDAD_PLANIFICADA = Fix(oMaestro.CANTIDAD_FALTANTE / mLote) * mLote
                Else
                    oMaestro.CANTIDAD_PLANIFICADA = (Fix(oMaestro.CANTIDAD_FALTANTE / mLote) + 1) * mLote
                End If
                oMaestro.FECHA_ORDEN = f1.AddDays(-mTiempoSeguridad)
                oMaestro.FECHA_NECESIDAD = f1
            Else
                oMaestro.CANTIDAD_PLANIFICADA = Decimal.Zero
            End If

            ' Puts this row's orders, full plan and full demand back into the running totals; a
            ' later visit in the cycle takes them out again.
            oSTOCK.CANTIDAD_INGRESO = oSTOCK.CANTIDAD_INGRESO + mCantidadOrdenesProduccion + mCantidadOrdenesCompra + oMaestro.CANTIDAD_PLANIFICADA : oSTOCK.CANTIDAD_EGRESO += oMaestro.CANTIDAD_PEDIDOS

            ' Passes the plan spread on the earlier visit, so the material's own materials receive
            ' only the growth; on a first visit that is zero and they get the whole plan. Example:
            ' a plan of 30 before and 40 now passes 10 down.
            PRM_MATERIALES(f1, codigo_material, mPlanificadaAntes)

        Next

    End Sub


End Class
