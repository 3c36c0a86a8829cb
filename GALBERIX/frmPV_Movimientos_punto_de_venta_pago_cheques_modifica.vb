' Edits the third-party cheques already entered for a point-of-sale payment, working directly on
' the cheque and imputation tables of the dataset held by oPV_Movimientos_punto_de_venta. The grid
' is bound to the cheque table. Enter opens the single-cheque dialog on the current row and copies
' its fields back into both the cheque row and its imputation row; Delete removes both rows. Each
' change ends with TOTALIZA refreshing txtTotal. Escape hides the form with CANCELADO True, and
' F10 hides it with CANCELADO False once the amount check passes; edits are written to the shared
' tables at once, so Escape does not undo them.
Imports Fenix_Datos_GT.DataSetASIENTOS_TESORERIA
Imports Fenix_Mensajes_Pantalla
Public Class frmPV_Movimientos_punto_de_venta_pago_cheques_modifica
    Public CANCELADO As Boolean = True
    Dim bs As BindingSource = New BindingSource
    Public PARAMETRO_ADMITE_VUELTO As Boolean
    Public PARAMETRO_IMPORTE_COMPROBANTE As Decimal
    Public PARAMETRO_IMPORTE_PAGADO As Decimal
    Dim IMPORTE_ANTERIOR As Decimal = 0
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bs.DataSource = oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS
        ' Only the columns set up in the designer are shown, not one per table column.
        dg.AutoGenerateColumns = False
        dg.DataSource = bs

        'Inicialización
        IMPORTE_ANTERIOR = 0

        'Calcula IMPORTE PAGADO
        For Each Reg As ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow In oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS
            ' Cheque total at opening, used when F10 checks the new total against the receipt
            ' balance.
            IMPORTE_ANTERIOR += Reg.IMPORTE
        Next Reg
        ' Fills txtTotal before the form is first shown, so F10 can parse it even when nothing is
        ' edited.
        TOTALIZA()

    End Sub

    Private Sub frmMovimientos_punto_de_venta_pago_modifica_cheques_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Me.Hide()
        End If
    End Sub

    Private Sub dg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dg.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Not dg.CurrentRow Is Nothing Then
                ' The renglon shown in the grid row locates the imputation row, and that row's
                ' RENGLON then finds the cheque row bound to it; the first matching cheque is
                ' taken.
                Dim RegASIENTOS_TESORERIA_IMPUTACIONES As ASIENTOS_TESORERIA_IMPUTACIONESRow = oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.FindByRENGLON(CType(dg.CurrentRow.Cells(0).Value, Int16))
                Dim Reg As ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow = DirectCast(oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS.Select("RENGLON_IMPUTACION = " & RegASIENTOS_TESORERIA_IMPUTACIONES.RENGLON)(0), ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow)
                With frmPV_Movimientos_punto_de_venta_pago_cheque
                    .txtBanco.Text = Reg.BANCO
                    .txtNumero_cheque.Text = Reg.NUMERO_CHEQUE
                    .txtFecha_emision.Text = Format(Reg.FECHA_EMISION, "dd/MM/yyyy")
                    ' The collection date is optional on the cheque row, so it is copied only when
                    ' not null.
                    If Not Reg.IsNull("FECHA_COBRO") Then .txtFecha_cobro.Text = Format(Reg.FECHA_COBRO, "dd/MM/yyyy")
                    .txtImporte.Text = Format(Reg.IMPORTE, "0.00")
                    .ShowDialog()
                    ' Nothing is written back when the cheque dialog is cancelled.
                    If Not .CANCELADO Then
                        Reg.BANCO = .txtBanco.Text
                        Reg.NUMERO_CHEQUE = .txtNumero_cheque.Text
                        Reg.FECHA_EMISION = Date.Parse(.txtFecha_emision.Text)
                        Reg.FECHA_COBRO = Date.Parse(.txtFecha_cobro.Text)
                        Reg.IMPORTE = Decimal.Parse(.txtImporte.Text)
                        ' Keeps the imputation row's debit and detail in step with the edited
                        ' cheque, as the new cheque payment writes them.
                        RegASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_DEBE = Decimal.Parse(.txtImporte.Text)
                        RegASIENTOS_TESORERIA_IMPUTACIONES.DETALLE = "CHEQUE " & .txtBanco.Text & " Nº " & .txtNumero_cheque.Text & " DEL " & .txtFecha_emision.Text
                        TOTALIZA()
                    End If
                    ' Disposing the default instance makes the next edit open a fresh dialog
                    ' rather than one holding this cheque's values.
                    .Dispose()
                End With
            End If
        ElseIf e.KeyCode = Keys.Delete Then
            If Not dg.CurrentRow Is Nothing Then
                ' The imputation row goes first, while the current grid row can still supply its
                ' renglon.
                oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Remove(oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.FindByRENGLON(CType(dg.CurrentRow.Cells("dgcRenglon_imputacion").Value, Int16)))
                dg.Rows.Remove(dg.CurrentRow)
                ' Removing the bound grid row deletes the cheque row. AcceptChanges drops it from
                ' the table so TOTALIZA does not read a deleted row.
                oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS.AcceptChanges()
                TOTALIZA()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Me.Hide()
        ElseIf e.KeyCode = Keys.F10 Then
            Dim PERMITE_SALIR As Boolean
            ' When change is admitted the total is not checked and F10 always closes.
            If Not Me.PARAMETRO_ADMITE_VUELTO Then
                ' Swaps the cheque amounts present at opening for the current total. Example: paid
                ' 1000 including 300 by cheque, cheques now total 500, receipt 1100: 1000 - 300 + 500
                ' = 1200 exceeds 1100, so closing is refused.
                If Me.PARAMETRO_IMPORTE_PAGADO - IMPORTE_ANTERIOR + Decimal.Parse(txtTotal.Text) <= Me.PARAMETRO_IMPORTE_COMPROBANTE Then
                    PERMITE_SALIR = True
                Else
                    oMessageBox.MostrarError("El importe supera saldo del comprobante lo que no está admitido para este medio de pago.", "PUNTO DE VENTA > TIQUES CONSUMIDOR FINAL > Pagos", "", Nothing)
                    PERMITE_SALIR = False
                End If
            Else
                PERMITE_SALIR = True
            End If
            If PERMITE_SALIR Then
                CANCELADO = False
                Me.Hide()
            End If
        End If
    End Sub

    Private Sub TOTALIZA()
        Dim IMPORTE_TOTAL As Decimal = 0
        For Each Reg As ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow In oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS
            IMPORTE_TOTAL += Reg.IMPORTE
        Next
        ' The two-decimal text is what F10 parses back with Decimal.Parse.
        txtTotal.Text = Format(IMPORTE_TOTAL, "0.00")
    End Sub
End Class
