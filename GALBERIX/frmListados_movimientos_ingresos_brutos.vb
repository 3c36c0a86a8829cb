' Form that takes a period and a choice of listing from a tree, then opens the matching report
' form modally. On load it positions the window according to the local configuration, expands
' every tree node and fills in the period one month back. A double-click first validates the
' period and checks the hardware key. It then dispatches on the node name.
Imports ZenlaNix
Imports Fenix_Datos_GT

Public Class frmListados_movimientos_ingresos_brutos

    Public flag_reiniciar As Boolean = False

    ''' <summary>
    ''' In MDI mode the window is anchored top-left and may be maximized. Otherwise it gets a fixed
    ''' size and sits 110 pixels below the main menu form.
    ''' </summary>
    Private Sub frmArchivosParametros_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'FORMA-FONDO
        '-----------------
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        tv.ExpandAll()
        txtPeriodo.Text = PeriodoUnMesAtras()
    End Sub

    Private Sub tv_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tv.NodeMouseDoubleClick

        ' The period is checked before the hardware key, so a bad period only returns focus to the
        ' text box and opens nothing.
        If Not PeriodoOk(txtPeriodo.Text) Then
            MessageBox.Show("Período incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            txtPeriodo.Focus()
            Exit Sub
        End If

        ' If the key check fails, or the node has any other name, nothing opens.
        If VerificarConexionHARDKey() Then
            Select Case e.Node.Name
                Case "NodoFacturacion"
                    ' This listing receives year and month separately, while the other two receive
                    ' the period text unchanged.
                    With frmListados_movimientos_ddjj_iibb_facturacion
                        .PARAMETRO_ANIO = GetAnioPeriodo(txtPeriodo.Text)
                        .PARAMETRO_MES = GetMesPeriodo(txtPeriodo.Text)
                        .ShowDialog()
                        ' Disposing after the modal dialog closes makes the next double-click work
                        ' with a fresh default instance.
                        .Dispose()
                    End With

                Case "NodoRetencionesSufridas"
                    With frmListados_movimientos_ddjj_iibb_retenciones_sufridas
                        .PARAMETRO_PERIODO = txtPeriodo.Text
                        .ShowDialog()
                        .Dispose()
                    End With

                Case "NodoPercepcionesSufridas"
                    With frmListados_movimientos_ddjj_iibb_percepciones_sufridas
                        .PARAMETRO_PERIODO = txtPeriodo.Text
                        .ShowDialog()
                        .Dispose()
                    End With

            End Select
        End If

    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click

        Me.Close()

    End Sub

    Private Sub txtPeriodo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPeriodo.GotFocus
        ' Selecting all text on focus lets a corrected period replace the rejected one.
        txtPeriodo.SelectAll()
    End Sub

    Private Sub txtPeriodo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPeriodo.KeyPress
        KeyPressed(e, KeyPressedENUM.ENTERcomoTAB)
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()

    End Sub

    Private Sub tv_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tv.AfterSelect

    End Sub
End Class
