' Finds the salesperson tied to a receipt and computes that person's commissions from the invoices
' and account advances applied to it. LIQUIDA_COMISIONES only checks whether such a salesperson
' exists. CALCULO_COMISIONES computes the amounts and shows them in
' frmMovimientos_recibos_comision for editing. If the user confirms, it saves them in one
' transaction. Both methods fill the shared dsRECIBOS, which is replaced at the start of each
' call.
Option Explicit On
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports System.Data.SqlClient

Public Class oMovimientos_recibos_comision_vendedores

    ''' <summary>
    ''' Holds only the rows loaded by the most recent call of either method.
    ''' </summary>
    Private Shared dsRECIBOS As DataSetVENTAS_RECIBOS

        ''' <summary>
        ''' Returns True when a nonzero salesperson number is found, searching applied invoices
        ''' first and account advance applications second.
        ''' </summary>
        Public Shared Function LIQUIDA_COMISIONES(ByVal registro As Integer) As Boolean

            dsRECIBOS = New DataSetVENTAS_RECIBOS

            Dim vendedor_no_0 As Integer = 0

            'Carga las facturas imputadas
            Using da As New SqlDataAdapter("SELECT * FROM RECIBOS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
                da.Fill(dsRECIBOS.RECIBOS_FACTURAS)
            End Using

            For Each dr As DataSetVENTAS_RECIBOS.RECIBOS_FACTURASRow In dsRECIBOS.RECIBOS_FACTURAS
                ' Only the first invoice with a nonzero salesperson amount is used; later invoices
                ' are not checked.
                If oVENTAS_FACTURAS.SELECT_VENDEDOR_IMPORTE_TOTAL(dr.NUMERO_LOCAL_FACTURA, dr.REGISTRO_FACTURA) <> 0 Then
                    vendedor_no_0 = oVENTAS_FACTURAS.SELECT_VENDEDOR_NUMERO_PROVEEDOR(dr.NUMERO_LOCAL_FACTURA, dr.REGISTRO_FACTURA)
                    Exit For
                End If
            Next

            ' Advance applications are loaded only when no invoice produced a salesperson.
            If vendedor_no_0 = 0 Then

                'Carga las imputaciones en cta. cte.
                Using da As New SqlDataAdapter("SELECT * FROM RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
                    da.Fill(dsRECIBOS.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA)
                End Using

                For Each dr As DataSetVENTAS_RECIBOS.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow In dsRECIBOS.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA
                    If oRECIBOS.SELECT_VENDEDOR_COMISION_ADELANTO(dr.REGISTRO_RECIBO) <> 0 Then
                        vendedor_no_0 = oRECIBOS.SELECT_VENDEDOR_NUMERO_PROVEEDOR(dr.REGISTRO_RECIBO)
                        Exit For
                    End If
                Next

            End If

            Return vendedor_no_0 <> 0
        End Function

        ''' <summary>
        ''' Returns False when the user stops at the zero-commission prompt or cancels the form, and
        ''' True after the values are saved.
        ''' </summary>
        Public Shared Function CALCULO_COMISIONES(ByVal registro As Integer) As Boolean

            dsRECIBOS = New DataSetVENTAS_RECIBOS

            Dim vendedor As Integer = 0
            Dim comision_facturas As Decimal = 0D
            Dim comision_adelanto As Decimal = 0D
            Dim comision_imputacion_adelanto As Decimal = 0D

            'Carga las facturas imputadas
            Using da As New SqlDataAdapter("SELECT * FROM RECIBOS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
                da.Fill(dsRECIBOS.RECIBOS_FACTURAS)
            End Using

            ' Set when any applied invoice has a zero salesperson amount, so the user can be asked
            ' before continuing.
            Dim hay_proveedor0 As Boolean = False
            For Each dr As DataSetVENTAS_RECIBOS.RECIBOS_FACTURASRow In dsRECIBOS.RECIBOS_FACTURAS

                If oVENTAS_FACTURAS.SELECT_VENDEDOR_IMPORTE_TOTAL(dr.NUMERO_LOCAL_FACTURA, dr.REGISTRO_FACTURA) <> 0 Then
                    ' The salesperson comes from the first qualifying invoice, but every later
                    ' qualifying invoice still adds to the total.
                    If vendedor = 0 Then vendedor = oVENTAS_FACTURAS.SELECT_VENDEDOR_NUMERO_PROVEEDOR(dr.NUMERO_LOCAL_FACTURA, dr.REGISTRO_FACTURA)
                    ' Commission is prorated by the share of the invoice this receipt pays. For
                    ' example, a salesperson amount of 100 with 500 applied against an invoice
                    ' total of 1000 gives 100 * 500 / 1000 = 50.00.
                    comision_facturas += Redondeo(oVENTAS_FACTURAS.SELECT_VENDEDOR_IMPORTE_TOTAL(dr.NUMERO_LOCAL_FACTURA, dr.REGISTRO_FACTURA) * dr.IMPORTE / oVENTAS_FACTURAS.SELECT_IMPORTE_TOTAL(dr.NUMERO_LOCAL_FACTURA, dr.REGISTRO_FACTURA), 2)
                Else
                    hay_proveedor0 = True
                End If

            Next

            If hay_proveedor0 Then
                ' Button2 is the default, so pressing Enter answers No; No returns before anything
                ' is shown or saved.
                If oMessageBox.MostrarPregunta("Existen facturas imputadas con comisión en cero!", "MOVIMIENTOS > RECIBOS > Liquidación de comisión." & vbNewLine & vbNewLine & "Ignorar y continuar?", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Return False
                End If

            End If

            'Carga las imputaciones en cta. cte.
            Using da As New SqlDataAdapter("SELECT * FROM RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
                da.Fill(dsRECIBOS.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA)
            End Using

            For Each dr As DataSetVENTAS_RECIBOS.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow In dsRECIBOS.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA
                If oRECIBOS.SELECT_VENDEDOR_COMISION_ADELANTO(dr.REGISTRO_RECIBO) <> 0 Then
                    ' A salesperson found on invoices takes priority over one found on advances.
                    If vendedor = 0 Then vendedor = oRECIBOS.SELECT_VENDEDOR_NUMERO_PROVEEDOR(dr.REGISTRO_RECIBO)
                    ' Prorated the same way against the advance amount. For example, 30 of
                    ' commission with 200 applied against a 600 advance gives 10.00.
                    comision_imputacion_adelanto += Redondeo(oRECIBOS.SELECT_VENDEDOR_COMISION_ADELANTO(dr.REGISTRO_RECIBO) * dr.IMPORTE / oRECIBOS.SELECT_IMPORTE_ADELANTO_CTACTE(dr.REGISTRO_RECIBO), 2)
                End If
            Next

            Dim cancelado As Boolean

            With frmMovimientos_recibos_comision
                .PARAMETRO_REGISTRO_RECIBO = registro
                ' The number box is filled only when a salesperson was found, but the name lookup
                ' runs even for 0.
                If vendedor <> 0 Then .txtNumero_proveedor.Text = vendedor.ToString
                .txtNombre_proveedor.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(vendedor)
                .txtImporte_comision_facturas.Text = Format(comision_facturas, "###,###,##0.00")
                ' The advance commission always starts at zero, so any value comes from the user's
                ' edit.
                .txtImporte_comision_adelanto.Text = Format(0, "###,###,##0.00")
                .txtImporte_comision_imputacion_adelanto.Text = Format(comision_imputacion_adelanto, "###,###,##0.00")
                .txtImporte_adelanto.Text = Format(oRECIBOS.SELECT_IMPORTE_ADELANTO_CTACTE(registro), "###,###,##0.00")
                .txtImporte_imputacion_adelanto.Text = Format(oRECIBOS.SELECT_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA(registro), "###,###,##0.00")

                .ShowDialog()
                ' CANCELADO is set by the form itself.
                If Not .CANCELADO Then
                    'Grabar
                    cancelado = False

                    ' Edited text is parsed back, and non-numeric entries throw here. The
                    ' imputation-of-advances commission is not read back, so the computed value is
                    ' saved.
                    vendedor = Integer.Parse(.txtNumero_proveedor.Text)
                    comision_facturas = Decimal.Parse(.txtImporte_comision_facturas.Text)
                    comision_adelanto = Decimal.Parse(.txtImporte_comision_adelanto.Text)

                    Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                        cn.Open()

                        ' The four updates commit together. If one throws, Commit is skipped and
                        ' the pending transaction is rolled back when the connection is disposed.
                        Dim tr As SqlTransaction = cn.BeginTransaction
                        oRECIBOS.UPDATE_VENDEDOR_NUMERO_PROVEEDOR(tr, registro, vendedor)
                        oRECIBOS.UPDATE_VENDEDOR_COMISION_FACTURAS(tr, registro, comision_facturas)
                        oRECIBOS.UPDATE_VENDEDOR_COMISION_ADELANTO(tr, registro, comision_adelanto)
                        oRECIBOS.UPDATE_VENDEDOR_COMISION_IMPUTACION_ADELANTOS(tr, registro, comision_imputacion_adelanto)
                        tr.Commit()

                    End Using
                Else
                    'Cancelar
                    cancelado = True
                End If
                ' The form is disposed after both the save and cancel paths.
                .Dispose()
            End With

            Return Not cancelado
        End Function

End Class
