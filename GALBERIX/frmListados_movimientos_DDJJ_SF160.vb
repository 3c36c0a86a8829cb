' Shows a tree of SF 160 sworn-statement listings: on load the form is maximized and sized, every
' node is expanded, and the period defaults to one month back. Double-clicking a node first
' validates the period, then opens the matching report dialog modally with that period, and
' disposes the dialog once it closes. Both purchase nodes use the same invoice dialog and differ
' only in which per-CUIT item code they pass.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmListados_movimientos_DDJJ_SF160

    Public flag_reiniciar As Boolean = False

    Private Sub frmListados_movimientos_DDJJ_SIFERE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized
        Me.Width = _WIDTH_VENTANA
        Me.Height = _HEIGHT_VENTANA
        tv.ExpandAll()
        txtPeriodo.Text = PeriodoUnMesAtras()
    End Sub

    Private Sub tv_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tv.NodeMouseDoubleClick

        ' The period check runs before the node name is looked at, so a bad period blocks every
        ' node, even ones that do nothing, and moves focus back to the period box.
        If PeriodoOk(txtPeriodo.Text) = False Then MessageBox.Show("Período incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error) : txtPeriodo.Focus() : Exit Sub

        ' This check applies only to the green-leaf report node; other nodes do not need the code.
        If e.Node.Name = "NodoCompraHojaVerde" AndAlso oTABLA_CUITS.SELECT_CODIGO_ITEM_HOJA_VERDE(mDB.REGISTRO_CUIT) = "" Then

            oMessageBox.MostrarError("No ha establecido el código que corresponde al item hoja verde.", "LISTADOS > MOVIMIENTOS > DDJJ SF 160 - COMPRA DE HOJA VERDE", "", Nothing)
            Exit Sub

        End If

        Select Case e.Node.Name

            Case Is = "NodoCompraHojaVerde"

                ' Disposing after ShowDialog makes the next access to the default form instance
                ' create a new one, so each double-click sets fresh parameters.
                With frmListados_movimientos_DDJJ_SF160_facturas_compra

                    .PARAMETRO_CODIGO_ITEM = oTABLA_CUITS.SELECT_CODIGO_ITEM_HOJA_VERDE(mDB.REGISTRO_CUIT)
                    .PARAMETRO_PERIODO = txtPeriodo.Text

                    .ShowDialog()

                    .Dispose()

                End With

            Case Is = "NodoCompraCanchada"

                With frmListados_movimientos_DDJJ_SF160_facturas_compra

                    .PARAMETRO_CODIGO_ITEM = oTABLA_CUITS.SELECT_CODIGO_ITEM_CANCHADA(mDB.REGISTRO_CUIT)
                    .PARAMETRO_PERIODO = txtPeriodo.Text

                    .ShowDialog()

                    .Dispose()

                End With

            ' The payments dialog receives only the period, with no item code.
            Case Is = "NodoPagos"

                With frmListados_movimientos_DDJJ_SF160_pagos

                    .PARAMETRO_PERIODO = txtPeriodo.Text

                    .ShowDialog()

                    .Dispose()

                End With

            ' Any other node, such as a parent grouping node, is ignored.
            Case Else


        End Select

    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub txtPeriodo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPeriodo.GotFocus
        ' Selecting all on focus lets typing replace the whole period at once.
        txtPeriodo.SelectAll()
    End Sub

    Private Sub txtPeriodo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPeriodo.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_NUMEROS)
    End Sub
End Class
