' Lets the user pick one order from a result grid and hands the choice back to the caller through
' public fields. The buttons only hide the form, so after ShowDialog returns the caller reads
' CANCELADO and then RETORNO_REGISTRO.
Imports System.Data.SqlClient


Public Class frmBuscar_ventas_pedidos2
    ''' <summary>
    ''' Starts as True, so the form counts as canceled unless Accept succeeds.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Public RETORNO_REGISTRO As Integer

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click



        If dg.CurrentRow Is Nothing Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Seleccione un registro.", "Seleccionar un pedido, en facturación.", "", Nothing)
            Exit Sub

        End If

        CANCELADO = False
        ' The returned value is the grid row's register column, not the row index.
        RETORNO_REGISTRO = CInt(dg.CurrentRow.Cells(dgcRegistro.Name).Value)
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub frmBuscar_ventas_factura2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' F12 works the same as pressing Accept, including the no-row check.
            Call cmdAceptar_Click(sender, e)

        End If
    End Sub
End Class
