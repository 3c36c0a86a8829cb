''' <summary>
''' DDJJ of Ingresos brutos convenio multilateral: the withholdings and perceptions suffered in the
''' period typed, each listed by its own screen, as frmListados_movimientos_ingresos_brutos does for
''' the local regime.
''' </summary>
Public Class frmListados_movimientos_ddjj_iibb_cm

    ''' <summary>
    ''' Expanding the tree on load makes both child nodes visible for double-click, and the period
    ''' starts as the value PeriodoUnMesAtras returns.
    ''' </summary>
    Private Sub frmListados_movimientos_ddjj_iibb_cm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tv.ExpandAll()
        txtPeriodo.Text = PeriodoUnMesAtras()
    End Sub

    Private Sub tv_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tv.NodeMouseDoubleClick
        ' The period is checked before the key check, so a bad period returns focus to the box and
        ' no listing opens.
        If Not PeriodoOk(txtPeriodo.Text) Then
            MessageBox.Show("Período incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            txtPeriodo.Focus()
            Exit Sub
        End If

        ' When VerificarConexionHARDKey returns False, this handler opens nothing and shows no
        ' message of its own.
        If VerificarConexionHARDKey() Then
            ' The parent node matches no case and opens nothing.
            Select Case e.Node.Name
                Case "NodoRetencionesSufridas"
                    ' This uses the default form instance. Disposing it after the dialog closes
                    ' means the next double-click gets a fresh instance, and the period is
                    ' assigned again before it opens.
                    With frmListados_movimientos_ddjj_iibb_cm_retenciones_sufridas
                        .PARAMETRO_PERIODO = txtPeriodo.Text
                        .ShowDialog()
                        .Dispose()
                    End With

                Case "NodoPercepcionesSufridas"
                    With frmListados_movimientos_ddjj_iibb_cm_percepciones_sufridas
                        .PARAMETRO_PERIODO = txtPeriodo.Text
                        .ShowDialog()
                        .Dispose()
                    End With
            End Select
        End If
    End Sub

    Private Sub txtPeriodo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPeriodo.GotFocus
        ' Selecting all on focus lets typing replace the whole period.
        txtPeriodo.SelectAll()
    End Sub

    Private Sub txtPeriodo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPeriodo.KeyPress
        KeyPressed(e, KeyPressedENUM.ENTERcomoTAB)
    End Sub

    ''' <summary>
    ''' The button and the toolbar item share this one handler.
    ''' </summary>
    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click, SalirToolStripButton.Click
        Me.Close()
    End Sub

End Class
