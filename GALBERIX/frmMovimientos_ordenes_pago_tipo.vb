' Lets the user pick how a payment order is issued, either for suppliers or for crews; each button
' sets the two public fields and hides the form instead of closing it, so the caller can read them
' afterwards.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.Module2

Public Class frmMovimientos_ordenes_pago_tipo

    ''' <summary>
    ''' Starts True, so the form counts as cancelled unless a choice button is pressed.
    ''' </summary>
    Public CANCELADO As Boolean = True

    ''' <summary>
    ''' Only meaningful when CANCELADO is False; cancelling leaves the previous value.
    ''' </summary>
    Public PARAMETRO_TIPO_FORMA_EMISION As TiposFormaEmisionOrdenPagoENUM

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click

        Me.CANCELADO = True
        Me.Hide()

    End Sub

    Private Sub ProveedoresToolStripButton1_Click(sender As Object, e As EventArgs) Handles PagosProveedoresToolStripButton1.Click

        'DEFINO LA FORMA DE EMISION DE ORDEN DE PAGO
        Me.PARAMETRO_TIPO_FORMA_EMISION = TiposFormaEmisionOrdenPagoENUM.PROVEEDORES

        Me.CANCELADO = False
        Me.Hide()

    End Sub

    Private Sub CuadrillerosToolStripButton2_Click(sender As Object, e As EventArgs) Handles PagoCuadrillerosToolStripButton2.Click

        'DEFINO LA FORMA DE EMISION DE ORDEN DE PAGO
        Me.PARAMETRO_TIPO_FORMA_EMISION = TiposFormaEmisionOrdenPagoENUM.CUADRILLA

        Me.CANCELADO = False
        Me.Hide()

    End Sub

    Private Sub frmMovimientos_ordenes_pago_tipo_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Focusing the toolstrip first lets the supplier button take keyboard selection when the
        ' form opens.
        Me.ToolStrip1.Focus()
        Me.PagosProveedoresToolStripButton1.Select()
    End Sub

End Class
