' Builds the tax rows for a sales invoice from a table of dynamically compiled tax rules, keeping
' them in one shared dataset. IniciaCompilador has to run first: it recreates the dataset and
' prepares oImpuestos, and TerminaCompilador closes it down.
' VENTAS_IMPUESTOS_TABLA_IMPUESTOS_VENTAS first drops the rows it produced on an earlier call. It
' then decides which taxes apply, using three database lookups run in a fixed order. Each
' applicable tax is evaluated through oImpuestos, and a row is appended when the tax yields a
' nonzero amount that must be included. CaluclaRenglonImpuestos numbers the new rows after every
' row already in the table.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Codigo_Impuestos_Dinamico_GT
Imports Fenix_Mensajes_Pantalla

Public Class oMovimientos_ventas_facturas_impuestos_calculo

    ''' <summary>
    ''' Shared by every caller in the process, so a single invoice's tax rows live here at a time;
    ''' IniciaCompilador replaces it.
    ''' </summary>
    Public Shared dsMovimientos_ventas_facturas_impuestos As New DataSetMovimientos_ventas_facturas_impuestos

    ''' <summary>
    ''' Discards any previous tax rows, then generates, compiles and loads the tax collection. A
    ''' compile failure is only reported, and the collection is still initialized afterwards.
    ''' </summary>
    Public Shared Sub IniciaCompilador()

        dsMovimientos_ventas_facturas_impuestos = New DataSetMovimientos_ventas_facturas_impuestos

        'inicializa compilador código dinámico pesistente para tabla de impuestos generación factura comprobante A
        oImpuestos.IniciaCompilador()
        oImpuestos.GenerarCodigoDinamico()
        If Not oImpuestos.CompilarCodigoDinamico() Then
            oMessageBox.MostrarError(oImpuestos.sbErroresCompilacion.ToString(), "Compilando código dinámico de tabla de impuestos en evento New de formulario para emisión Comprobantes A", "Corregir la tabla de impuestos en Percepciones e impuestos en Parámetros.", Nothing)
        End If
        oImpuestos.IniciarColeccionImpuestos()

    End Sub

    Public Shared Sub TerminaCompilador()
        'Termina compilador código dinámico de tabla de impuestos persistente
        oImpuestos.TerminaCompilador()
    End Sub

    ''' <summary>
    ''' Returns False as soon as any tax formula reports a failure. Rows already appended for
    ''' earlier taxes stay in the dataset. Pass Integer.MinValue as numero_cliente when there is no
    ''' client.
    ''' </summary>
    Public Shared Function VENTAS_IMPUESTOS_TABLA_IMPUESTOS_VENTAS(numero_cliente As Integer, punto_venta As Integer, tipo_condicion_iva As TiposCondicionIVAClientesENUM, signo As Integer, porcentaje_descuento As Decimal, dtITEMS As DataTable) As Boolean

        'borra los items que son eliminados y desartica aquellos que se estaban modificando/eliminando y continuaron sin hacerlo
        Dim dtDeterminacionImpuestos() As DataRow = dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.Select("TIPO_DETERMINACION = " & CType(mTiposGeneral.TiposImpuestosDeterminacionENUM.TablaImpuestosVentas, String))
        With dsMovimientos_ventas_facturas_impuestos
            For i As Integer = 0 To dtDeterminacionImpuestos.Count - 1
                Dim ITEMS_ROW As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow = dtDeterminacionImpuestos(i)
                ' Untouched rows are output of a previous call and are recalculated. Rows the user
                ' modified or marked deleted are kept, and their tax is flagged _excluir_calculo
                ' so the final loop does not add a second row for that code.
                If ITEMS_ROW.MODIFICADO = False And ITEMS_ROW.BORRADO = False Then
                    .VENTAS_FACTURAS_IMPUESTOS.RemoveVENTAS_FACTURAS_IMPUESTOSRow(ITEMS_ROW)
                Else
                    oImpuestos.ColeccionImpuestos("K" & ITEMS_ROW.CODIGO.ToString)._excluir_calculo = True
                End If
            Next
        End With

        'Limpia la bandera _inclusion_estatica que luego se setea si el impuesto debe incluirse en el cálculo por estar dado de alta el régimen de percepción 
        For Each oImpuesto As ClassImpuesto In oImpuestos.ColeccionImpuestos
            oImpuesto._inclusion_estatica = False
        Next

        'Setea incluir en cálculo una vez que sabe que el impuesto está dado de alta
        Dim cnn_ALTA As String

        'punto_venat impuestos iibb
        Using SqlConnection_1 As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' One open connection serves one query per tax in the collection.
            SqlConnection_1.Open()
            For Each oImpuesto As ClassImpuesto In oImpuestos.ColeccionImpuestos
                ' A row exists when the point of sale has this tax registered, the tax lists the
                ' client's IVA condition, and the current month lies inside the period. Each
                ' period's first two characters (month) and last four (year) are rearranged into
                ' yyyy/MM. Text comparison then orders by year and then month, matching
                ' Format(today, "yyyy/MM").
                cnn_ALTA = "SELECT TABLA_PUNTOS_VENTA_IMPUESTOS.* 
                                 FROM TABLA_PUNTOS_VENTA_IMPUESTOS 
                                 INNER JOIN 
                                 TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA ON
                                 TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA.REGISTRO_CUIT = TABLA_PUNTOS_VENTA_IMPUESTOS.REGISTRO_CUIT AND 
                                 TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA.CODIGO = TABLA_PUNTOS_VENTA_IMPUESTOS.CODIGO_IMPUESTO
                                 WHERE 
                                 TABLA_PUNTOS_VENTA_IMPUESTOS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                 TABLA_PUNTOS_VENTA_IMPUESTOS.NUMERO = @NUMERO AND 
                                 TABLA_PUNTOS_VENTA_IMPUESTOS.CODIGO_IMPUESTO = @CODIGO_IMPUESTO AND 
                                 RIGHT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_DESDE, 4) + '/' + LEFT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_DESDE, 2) <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day), "yyyy/MM") & "' AND
                                 RIGHT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_HASTA, 4) + '/' + LEFT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_HASTA, 2) >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day), "yyyy/MM") & "' AND
                                 TIPO_CONDICION_IVA = @TIPO_CONDICION_IVA"
                Using SqlCommand_1 As New SqlCommand(cnn_ALTA, SqlConnection_1)
                    SqlCommand_1.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    SqlCommand_1.Parameters.AddWithValue("@NUMERO", punto_venta)
                    SqlCommand_1.Parameters.AddWithValue("@CODIGO_IMPUESTO", oImpuesto.codigo)
                    ' The IVA condition enum is sent as its byte value.
                    SqlCommand_1.Parameters.AddWithValue("@TIPO_CONDICION_IVA", CByte(tipo_condicion_iva))
                    Dim SqlDataReader_1 As SqlDataReader = SqlCommand_1.ExecuteReader
                    ' The WHERE fixes CODIGO_IMPUESTO to oImpuesto.codigo, so the key built here
                    ' points back to the same tax.
                    If SqlDataReader_1.Read Then
                        oImpuestos.ColeccionImpuestos("K" & SqlDataReader_1.Item("CODIGO_IMPUESTO").ToString)._inclusion_estatica = True
                    End If
                    SqlDataReader_1.Close()
                End Using
            Next
        End Using

        'ahora verifica si el cliente controla otros impuestos (IIBB o vigente, al seleccionarlo para cuenta corriente puede haber cambiado)
        'por lo que se podría ver la necesidad de recalcular (lo que implica alguna inconsistencia, pero bue)
        If numero_cliente <> Integer.MinValue Then
            Using SqlConnection_1 As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                SqlConnection_1.Open()
                For Each oImpuesto As ClassImpuesto In oImpuestos.ColeccionImpuestos
                    ' Same period and point-of-sale test, matched on the client's IIBB condition
                    ' instead. This step can only turn inclusion on, never off.
                    cnn_ALTA = "SELECT TABLA_PUNTOS_VENTA_IMPUESTOS.* 
                                    FROM TABLA_PUNTOS_VENTA_IMPUESTOS 
                                    INNER JOIN TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB ON
                                    TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB.REGISTRO_CUIT = TABLA_PUNTOS_VENTA_IMPUESTOS.REGISTRO_CUIT AND 
                                    TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB.CODIGO = TABLA_PUNTOS_VENTA_IMPUESTOS.CODIGO_IMPUESTO
                                    WHERE 
                                    TABLA_PUNTOS_VENTA_IMPUESTOS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                    TABLA_PUNTOS_VENTA_IMPUESTOS.NUMERO = @NUMERO AND 
                                    TABLA_PUNTOS_VENTA_IMPUESTOS.CODIGO_IMPUESTO = @CODIGO_IMPUESTO AND 
                                    RIGHT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_DESDE, 4) + '/' + LEFT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_DESDE, 2) <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day), "yyyy/MM") & "' AND
                                    RIGHT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_HASTA, 4) + '/' + LEFT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_HASTA, 2) >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day), "yyyy/MM") & "' AND
                                    TIPO_CONDICION_IIBB = @TIPO_CONDICION_IIBB"
                    Using SqlCommand_1 As New SqlCommand(cnn_ALTA, SqlConnection_1)
                        SqlCommand_1.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        SqlCommand_1.Parameters.AddWithValue("@NUMERO", punto_venta)
                        SqlCommand_1.Parameters.AddWithValue("@CODIGO_IMPUESTO", oImpuesto.codigo)
                        SqlCommand_1.Parameters.AddWithValue("@TIPO_CONDICION_IIBB", oTABLA_CLIENTES.SELECT_CONDICION_IIBB(numero_cliente))
                        Dim SqlDataReader_1 As SqlDataReader = SqlCommand_1.ExecuteReader
                        If SqlDataReader_1.Read Then
                            oImpuestos.ColeccionImpuestos("K" & SqlDataReader_1.Item("CODIGO_IMPUESTO").ToString)._inclusion_estatica = True
                        End If
                        SqlDataReader_1.Close()
                    End Using
                Next
            End Using
        End If

        'otros conceptos iiBB
        If numero_cliente <> Integer.MinValue Then
            Using SqlConnection_1 As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                SqlConnection_1.Open()
                For Each oImpuesto As ClassImpuesto In oImpuestos.ColeccionImpuestos
                    cnn_ALTA = "SELECT * 
                                    FROM TABLA_CLIENTES_EXCLUSION_IMPUESTOS 
                                    WHERE 
                                    REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                    CODIGO_IMPUESTO = @CODIGO_IMPUESTO AND 
                                    NUMERO = @NUMERO"
                    Using SqlCommand_1 As New SqlCommand(cnn_ALTA, SqlConnection_1)
                        SqlCommand_1.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        SqlCommand_1.Parameters.AddWithValue("@CODIGO_IMPUESTO", CInt(oImpuesto.codigo))
                        SqlCommand_1.Parameters.AddWithValue("@NUMERO", numero_cliente)
                        Dim SqlDataReader_1 As SqlDataReader = SqlCommand_1.ExecuteReader
                        If SqlDataReader_1.Read Then
                            oImpuestos.ColeccionImpuestos("K" & SqlDataReader_1.Item("CODIGO_IMPUESTO").ToString)._inclusion_estatica = False
                        End If
                        SqlDataReader_1.Close()
                    End Using
                Next
            End Using
        End If

        ' The invoice inputs are handed to oImpuestos after inclusion is settled and before any
        ' tax formula is evaluated.
        oImpuestos.IniciarParametros(signo, porcentaje_descuento, tipo_condicion_iva, dtITEMS)

        ' Cleared so that a failure left over from an earlier call does not abort this one; it is
        ' then checked after every formula call.
        oImpuestos.FALLA_CALCULO = False
        For Each oImpuesto As ClassImpuesto In oImpuestos.ColeccionImpuestos
            If Not oImpuesto._excluir_calculo Then
                If oImpuesto._inclusion_estatica Then
                    ' The formulas are called in a fixed order (PORCIVA, BASE, ALIC, IMPORTE,
                    ' INCLUIR). The first one that sets FALLA_CALCULO shows its message and stops
                    ' the whole calculation.
                    Dim PORCIVA As Single = oImpuesto.PORCIVA()
                    If oImpuestos.FALLA_CALCULO Then
                        MessageBox.Show(oImpuestos.FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                    Dim BASE As Decimal = oImpuesto.BASE()
                    If oImpuestos.FALLA_CALCULO Then
                        MessageBox.Show(oImpuestos.FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                    Dim ALIC As Single = oImpuesto.ALIC()
                    If oImpuestos.FALLA_CALCULO Then
                        MessageBox.Show(oImpuestos.FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                    Dim IMPORTE As Decimal = oImpuesto.IMPORTE()
                    If oImpuestos.FALLA_CALCULO Then
                        MessageBox.Show(oImpuestos.FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                    ' INCLUIR returns a number, and only 1 means the tax is added to the invoice.
                    Dim INCLUIR As Boolean = (oImpuesto.INCLUIR() = 1)
                    If oImpuestos.FALLA_CALCULO Then
                        MessageBox.Show(oImpuestos.FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                    ' The zero test uses the unrounded amount, before Redondeo is applied to the
                    ' stored value.
                    If IMPORTE <> 0 Then
                        If INCLUIR Then
                            Dim ROW_IMPUESTO As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow
                            ROW_IMPUESTO = dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow
                            ROW_IMPUESTO.RENGLON = CaluclaRenglonImpuestos()
                            ROW_IMPUESTO.TIPO_DETERMINACION = mTiposGeneral.TiposImpuestosDeterminacionENUM.TablaImpuestosVentas
                            ROW_IMPUESTO.CODIGO = oImpuesto.codigo
                            ROW_IMPUESTO.DESCRIPCION = oImpuesto.descripcion
                            ROW_IMPUESTO.TIPO_IMPUESTO = oImpuesto.tipo_impuesto
                            ROW_IMPUESTO.TIPO_JURISDICCION_IIBB = oImpuesto.tipo_jurisdiccion_iibb
                            ROW_IMPUESTO.JURISDICCION_MUNICIPAL = oImpuesto.jurisdiccion_municipal
                            ROW_IMPUESTO.PORCENTAJE_IVA = PORCIVA
                            ROW_IMPUESTO.BASE_IMPONIBLE = Redondeo(BASE, 2)
                            ROW_IMPUESTO.ALICUOTA = ALIC
                            ROW_IMPUESTO.IMPORTE = Redondeo(IMPORTE, 2)
                            ROW_IMPUESTO.CODIGO_REGIMEN = oImpuesto.codigo_regimen
                            ' New rows are marked neither modified nor deleted, so the next call
                            ' removes and recalculates them.
                            ROW_IMPUESTO.BORRADO = False
                            ROW_IMPUESTO.MODIFICADO = False
                            dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.AddVENTAS_FACTURAS_IMPUESTOSRow(ROW_IMPUESTO)
                        End If
                    End If
                End If
            End If
        Next

        ' Reached only when every included tax was evaluated without a reported failure.
        Return True

    End Function

    ''' <summary>
    ''' Returns one more than the highest RENGLON across all rows, whatever their determination
    ''' type. An empty table gives 1, and rows numbered 1, 2 and 5 give 6, so gaps are never
    ''' refilled.
    ''' </summary>
    Private Shared Function CaluclaRenglonImpuestos() As Short
        Dim renglon_a_asignar As Short = 0
        For Each itemsRow As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow In dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS
            If renglon_a_asignar < itemsRow.RENGLON Then
                renglon_a_asignar = itemsRow.RENGLON
            End If
        Next
        Return renglon_a_asignar + 1
    End Function

End Class
