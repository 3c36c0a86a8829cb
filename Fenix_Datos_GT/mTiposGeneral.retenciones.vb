' Adds to the partial module mTiposGeneral the value types that hold withholding data, and the
' voucher-code mapping of the Misiones export. The structures have only public fields and no
' logic, so an assigned copy is independent. An unset Date field stays Date.MinValue, which
' mDatosSQL's PARAMETROS turns into NULL. The certificate number is a String for withholdings
' suffered but an Integer for those made. TipoComprobanteMisiones checks the voucher type against
' fixed cases: for example, 24 gives "FA_A" and 69 gives "LIQ_C", while any value not listed, such
' as 2, falls to "D_E".
Partial Module mTiposGeneral

    ''' <summary>IVA withholding suffered, as read from the treasury tables.</summary>
    Public Structure TRetencionSufridaIVA
        Public fecha As Date
        Public codigo_regimen As Short
        Public numero_certificado As String
        Public importe As Decimal
    End Structure

    ''' <summary>Income-tax withholding made on a payment order, with the month's accumulations.</summary>
    Public Structure TRetencionPracticadaGanancias
        Public fecha As Date
        Public codigo_regimen As Short
        Public numero_certificado As Integer
        Public importe_pagos_mes As Decimal
        Public importe_retencion_acumulada_mes As Decimal
        Public importe_neto_orden_pago As Decimal
        Public porcentaje As Decimal
        Public importe_retencion As Decimal
        Public importe_retenido As Decimal
        Public importe_no_imponible As Decimal
        Public concepto_retencion As String
    End Structure

    Public Structure TRetencionPracticadaIVA
        Public fecha As Date
        Public codigo_regimen As Short
        Public descripcion_regimen As String
        Public numero_certificado As Integer
        Public renglon_imputacion As Short
        Public importe_operacion As Decimal
        Public importe_neto As Decimal
        Public importe_iva As Decimal
        Public porcentaje As Decimal
        Public porcentaje_retenido_025 As Decimal
        Public porcentaje_retenido_05 As Decimal
        Public porcentaje_retenido_105 As Decimal
        Public porcentaje_retenido_21 As Decimal
        Public porcentaje_retenido_27 As Decimal
        Public importe_retencion As Decimal
        Public importe_retenido As Decimal
    End Structure

    Public Structure TRetencionPracticadaSUSS
        Public fecha As Date
        Public codigo_regimen As Short
        Public descripcion_regimen As String
        Public numero_certificado As Integer
        Public renglon_imputacion As Short
        Public importe_operacion As Decimal
        Public importe_neto As Decimal
        Public porcentaje As Decimal
        Public importe_retencion As Decimal
        Public importe_retenido As Decimal
    End Structure

    Public Structure TRetencionPracticadaINYM
        Public fecha As Date
        Public codigo_regimen As Short
        Public numero_certificado As Integer
        Public porcentaje As Decimal
        Public importe_retencion As Decimal
    End Structure

    ''' <summary>Voucher code of the Misiones revenue export for one of the program's voucher types.</summary>
    Public Function TipoComprobanteMisiones(ByVal tipo_comprobante As Short) As String
        Select Case tipo_comprobante
            Case 5, 24
                Return "FA_A"
            Case 6, 27
                Return "FA_B"
            Case 1, 30
                Return "FA_C"
            Case 13
                Return "FM"
            Case 68, 69
                Return "LIQ_C"
            Case Else
                Return "D_E"
        End Select
    End Function

End Module
