' Modal dialog for choosing a point-of-sale receipt type. Each selection handler stores an enum
' value in TIPO_COMPROBANTE, clears cancelado and hides the form, which ends ShowDialog. Cancel
' sets cancelado instead. Callers read both public fields after ShowDialog returns. On load, one
' invoice button is hidden according to the company's IVA condition.
Imports Fenix_Datos_GT

Public Class frmPV_Movimientos_punto_venta_tipo_comprobante

    ''' <summary>
    ''' Cancel sets this to True and every selection path sets it to False, so callers check it
    ''' before reading TIPO_COMPROBANTE.
    ''' </summary>
    Public cancelado As Boolean

    Public TIPO_COMPROBANTE As mTiposGeneral.TiposComprobanteENUM

    Private ToolStripButtons() As ToolStripButton

    Private Sub frmPV_Movimientos_punto_venta_tipo_comprobante_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim CONDICION_IVA As mTiposGeneral.TiposCondicionIvaEmpresasENUM
        CONDICION_IVA = oTABLA_CUITS.SELECT_CONDICION_IVA(mDB.REGISTRO_CUIT)

        ' A Responsable Inscripto company keeps Factura B and loses Factura C; every other
        ' condition loses Factura B instead.
        If CONDICION_IVA = mTiposGeneral.TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO Then
            FacturaCToolStripButton1.Visible = False
        Else
            FacturaBToolStripButton2.Visible = False
        End If

    End Sub

    Private Sub ToolStripButtonHandler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim aux As String
        ' The four characters at index 5 of the button name are the numeric type code. For
        ' example, "0006" parses to 6 and casts to enum value 6. A shorter name throws in
        ' Substring, and non-digit characters throw in Short.Parse.
        aux = CType(sender, ToolStripButton).Name.Substring(5, 4)
        TIPO_COMPROBANTE = CType(Short.Parse(aux), mTiposGeneral.TiposComprobanteENUM)
        cancelado = False
        ' Hide rather than Close keeps the form and its fields alive until the caller reads them
        ' and disposes it.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_ventas_facturas_dialogo_tipo_comprobante_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+F1 is a keyboard shortcut that picks SIN_COMPROBANTE_AFIP.
        If e.Control AndAlso e.KeyCode = Keys.F1 Then
            TIPO_COMPROBANTE = mTiposGeneral.TiposComprobanteENUM.SIN_COMPROBANTE_AFIP
            cancelado = False
            Me.Hide()
        End If
    End Sub

    Private Sub TiqueToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles TiqueToolStripButton1.Click
        TIPO_COMPROBANTE = mTiposGeneral.TiposComprobanteENUM.TIQUE_CONSUMIDOR_FINAL
        cancelado = False
        Me.Hide()
    End Sub

    Private Sub TiqueFacturaBToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles TiqueFacturaBToolStripButton3.Click
        TIPO_COMPROBANTE = mTiposGeneral.TiposComprobanteENUM.TIQUE_FACTURA_B
        cancelado = False
        Me.Hide()
    End Sub

    Private Sub FacturaBToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles FacturaBToolStripButton2.Click
        TIPO_COMPROBANTE = mTiposGeneral.TiposComprobanteENUM.FACTURA_B
        cancelado = False
        Me.Hide()
    End Sub

    Private Sub FacturaCToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles FacturaCToolStripButton1.Click
        TIPO_COMPROBANTE = mTiposGeneral.TiposComprobanteENUM.FACTURA_C
        cancelado = False
        Me.Hide()
    End Sub
End Class
