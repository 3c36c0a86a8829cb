''' <summary>
''' The formulas of each sales tax (TABLA_IMPUESTOS_VENTAS_OTROS): VAT percentage, base, rate,
''' amount and the condition to include it, which the dynamic tax code compiles; and through
''' _CONDICION_IVA / _CONDICION_IIBB the customer VAT and gross income conditions it applies to.
''' </summary>
Public Class oTABLA_IMPUESTOS_VENTAS_OTROS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.CREAR(trs, "CREATE TABLE TABLA_IMPUESTOS_VENTAS_OTROS (REGISTRO_CUIT INT NOT NULL, CODIGO SMALLINT NOT NULL, FORMULA_PORCIVA NVARCHAR(MAX), FORMULA_BASE NVARCHAR(MAX), FORMULA_ALICUOTA NVARCHAR(MAX), FORMULA_IMPORTE NVARCHAR(MAX), FORMULA_INCLUIR NVARCHAR(MAX), CONSTRAINT PK_TABLA_IMPUESTOS_VENTAS_OTROS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, CODIGO))")
    End Sub

    ''' <summary>Writes the formulas and one row per condition of the two tables.</summary>
    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As Short, ByVal formula_porciva As String, ByVal formula_base As String, ByVal formula_alicuota As String, ByVal formula_importe As String, ByVal formula_incluir As String, ByVal condiciones_iva As DataSetTABLA_IMPUESTOS_VENTAS.TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVADataTable, ByVal condiciones_iibb As DataSetTABLA_IMPUESTOS_VENTAS.TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBBDataTable)
        mDatosSQL.EJECUTAR(trs, "INSERT INTO TABLA_IMPUESTOS_VENTAS_OTROS (REGISTRO_CUIT, CODIGO, FORMULA_PORCIVA, FORMULA_BASE, FORMULA_ALICUOTA, FORMULA_IMPORTE, FORMULA_INCLUIR) VALUES (@REGISTRO_CUIT, @CODIGO, @PORCIVA, @BASE, @ALICUOTA, @IMPORTE, @INCLUIR)",
                           "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo, "@PORCIVA", formula_porciva, "@BASE", formula_base, "@ALICUOTA", formula_alicuota, "@IMPORTE", formula_importe, "@INCLUIR", formula_incluir)
        If condiciones_iva IsNot Nothing Then
            For Each r As DataSetTABLA_IMPUESTOS_VENTAS.TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow In condiciones_iva
                If r.RowState = DataRowState.Deleted Then Continue For
                oTABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA.INSERT(trs, codigo, r.TIPO_CONDICION_IVA)
            Next
        End If
        If condiciones_iibb IsNot Nothing Then
            For Each r As DataSetTABLA_IMPUESTOS_VENTAS.TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBBRow In condiciones_iibb
                If r.RowState = DataRowState.Deleted Then Continue For
                oTABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB.INSERT(trs, codigo, r.TIPO_CONDICION_IIBB)
            Next
        End If
    End Sub

    ''' <summary>Removes the formulas and the conditions of the tax.</summary>
    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As Short)
        For Each tabla As String In {"TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA", "TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB", "TABLA_IMPUESTOS_VENTAS_OTROS"}
            mDatosSQL.EJECUTAR(trs, "DELETE FROM " & tabla & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo)
        Next
    End Sub

End Class
