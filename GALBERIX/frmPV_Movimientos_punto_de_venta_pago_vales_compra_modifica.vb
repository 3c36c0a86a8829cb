Imports Fenix_Datos_GT.DataSetASIENTOS_TESORERIA
Imports Fenix_Mensajes_Pantalla
''' <summary>
''' Lists the purchase vouchers taken in the current sale; Supr drops one with its imputation row,
''' F10 ends. Hidden, not closed, so the caller reads CANCELADO after it returns.
''' </summary>
Public Class frmPV_Movimientos_punto_de_venta_pago_vales_compra_modifica
    ''' <summary>
    ''' Stays True unless the user leaves with F10.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Dim bs As BindingSource = New BindingSource

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bs.DataSource = oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRA
        dg.AutoGenerateColumns = False
        dg.DataSource = bs
        TOTALIZA()
    End Sub

    Private Sub frmPV_Movimientos_punto_de_venta_pago_vales_compra_modifica_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Me.Hide()
        End If
    End Sub

    Private Sub dg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dg.KeyDown
        If e.KeyCode = Keys.Delete Then
            If Not dg.CurrentRow Is Nothing Then
                ' The voucher row and its imputation row share the line number.
                oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Remove(oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.FindByRENGLON(CType(dg.CurrentRow.Cells("dgcRenglon_imputacion").Value, Int16)))
                dg.Rows.Remove(dg.CurrentRow)
                oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRA.AcceptChanges()
                TOTALIZA()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Me.Hide()
        ElseIf e.KeyCode = Keys.F10 Then
            CANCELADO = False
            Me.Hide()
        End If
    End Sub

    Private Sub TOTALIZA()
        Dim IMPORTE_TOTAL As Decimal = 0
        For Each Reg As ASIENTOS_TESORERIA_VALES_COMPRARow In oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRA
            IMPORTE_TOTAL += Reg.IMPORTE
        Next
        txtTotal.Text = Format(IMPORTE_TOTAL, "0.00")
    End Sub
End Class
