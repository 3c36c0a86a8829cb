''' <summary>
''' Dialog that asks which kind of purchase voucher to enter. Each choice button stores a code in
''' PARAMETRO_TIPO_COMPROBANTE, clears CANCELADO and hides the form, and cancel sets CANCELADO;
''' hiding rather than closing leaves both fields readable by the caller.
''' </summary>
Public Class frmMovimientos_compras_facturas_dialogo_tipo_comprador
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        If Not mHARDKeyGT.OPCOINAL_YERBA_MATE() Then
            ' Unless mHARDKeyGT.OPCOINAL_YERBA_MATE() returns True, the liquidation buttons and
            ' their separators stay hidden.
            LiquidcionCompraAToolStripButton1.Visible = False
            LiquidcionCompraAToolStripSeparator4.Visible = False
            LiquidcionCompraBToolStripButton1.Visible = False
            LiquidcionCompraBToolStripSeparator.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Starts True, so leaving without a choice button reads as cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Cancel does not clear this, so read it only when CANCELADO is False.
    ''' </summary>
    Public PARAMETRO_TIPO_COMPROBANTE As String = ""
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub ComprobanteAoMToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComprobanteAoMToolStripButton1.Click
        PARAMETRO_TIPO_COMPROBANTE = "COMPROBANTE_A"
        CANCELADO = False
        Me.Hide()
    End Sub
    Private Sub ComprobanteBoCToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComprobanteBoCToolStripButton1.Click
        PARAMETRO_TIPO_COMPROBANTE = "COMPROBANTE_BC"
        CANCELADO = False
        Me.Hide()
    End Sub
    Private Sub LiquidcionCompraAToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LiquidcionCompraAToolStripButton1.Click
        PARAMETRO_TIPO_COMPROBANTE = "LIQUIDACION_A"
        CANCELADO = False
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Handles the liquidation B button despite its name.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LiquidcionCompraBToolStripButton1.Click
        PARAMETRO_TIPO_COMPROBANTE = "LIQUIDACION_B"
        CANCELADO = False
        Me.Hide()
    End Sub
End Class
