Partial Module mDB

    ''' <summary>The central database's connection string (oDBCentral), as the screens name it unqualified.</summary>
    Public Function CADENA_CONEXION_SQLSERVER_CENTRAL(Optional ByVal timeout As Integer = Integer.MinValue) As String
        Return oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL(timeout)
    End Function

    Private Function DATOS_IVA_ITEM(ByVal codigo_item As String, ByRef tipo_normal As TiposPorcentajeIvaENUM, ByRef tipo_consumidor_final As Object) As Boolean
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT I.TIPO_PORCENTAJE_IVA, I.TIPO_PORCENTAJE_IVA_CF, C.IVA_DECRETO_567_2019 FROM TABLA_ITEMS_VENTA I INNER JOIN TABLA_CUITS C ON C.REGISTRO = I.REGISTRO_CUIT WHERE I.REGISTRO_CUIT = @REGISTRO_CUIT AND I.CODIGO = @CODIGO", cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", If(codigo_item, ""))
                Using rd = cmd.ExecuteReader()
                    If Not rd.Read() Then Return False
                    tipo_normal = CType(If(rd.IsDBNull(0), 0, Convert.ToInt32(rd(0))), TiposPorcentajeIvaENUM)
                    Dim decreto As Boolean = Not rd.IsDBNull(2) AndAlso Convert.ToBoolean(rd(2))
                    tipo_consumidor_final = If(decreto AndAlso Not rd.IsDBNull(1), CObj(CType(Convert.ToInt32(rd(1)), TiposPorcentajeIvaENUM)), Nothing)
                    Return True
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' IVA rate of an item sold to a customer that is not a registered one: under decree 567/2019,
    ''' when the company applies it and the item has a final-consumer rate, that rate; otherwise the
    ''' item's own rate. An unknown item gives IVA_21.
    ''' </summary>
    Public Function DeterminarTipoPorcentajeIVADcto567ExeptoInscriptos(ByVal condicion_iva As TiposCondicionIVAClientesENUM, ByVal codigo_item As String) As TiposPorcentajeIvaENUM
        Dim tipo_normal As TiposPorcentajeIvaENUM
        Dim tipo_consumidor_final As Object = Nothing
        If Not DATOS_IVA_ITEM(codigo_item, tipo_normal, tipo_consumidor_final) Then Return TiposPorcentajeIvaENUM.IVA_21
        If condicion_iva <> TiposCondicionIVAClientesENUM.RESPONSABLE_INSCRIPTO AndAlso tipo_consumidor_final IsNot Nothing Then
            Return CType(tipo_consumidor_final, TiposPorcentajeIvaENUM)
        End If
        Return tipo_normal
    End Function

    ''' <summary>
    ''' IVA rate of an item for any customer: a registered customer whose benefit is DescuentoFinal
    ''' gets the decree's 0 % (RNI_EXIMIDO_0_PORCIENTO) on the items that have a final-consumer
    ''' rate, and the item's own rate otherwise; other customers follow the rule above.
    ''' </summary>
    Public Function DeterminarTipoPorcentajeIVADcto567Inscriptos(ByVal condicion_iva As TiposCondicionIVAClientesENUM, ByVal tipo_beneficio As Module2.TiposBeneficioInscriptosIVADto5672019, ByVal codigo_item As String) As TiposPorcentajeIvaENUM
        If condicion_iva <> TiposCondicionIVAClientesENUM.RESPONSABLE_INSCRIPTO Then Return DeterminarTipoPorcentajeIVADcto567ExeptoInscriptos(condicion_iva, codigo_item)
        Dim tipo_normal As TiposPorcentajeIvaENUM
        Dim tipo_consumidor_final As Object = Nothing
        If Not DATOS_IVA_ITEM(codigo_item, tipo_normal, tipo_consumidor_final) Then Return TiposPorcentajeIvaENUM.IVA_21
        If tipo_beneficio = Module2.TiposBeneficioInscriptosIVADto5672019.DescuentoFinal AndAlso tipo_consumidor_final IsNot Nothing Then
            Return TiposPorcentajeIvaENUM.RNI_EXIMIDO_0_PORCIENTO
        End If
        Return tipo_normal
    End Function

End Module
