' Shows a tree of IVA F2002 report options and opens the chosen report for the period typed by the
' user. On load the form either sits at the origin under an MDI interface, maximized if
' configured, or takes a fixed size placed below the main menu form. It then expands every node
' and fills the period box with the period one month back. Double-clicking a node first checks the
' period and the hardware key, then opens the matching report dialog modally with that period.
Imports Fenix_Seriales_GT.mSeriales
Imports Fenix_Seriales_GT
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Web
Imports Newtonsoft.Json
Imports Fenix_Datos_GT.mTiposGeneral

Public Class frmListados_ddjj_movimientos_IVA_F2002
    Public flag_reiniciar As Boolean = False
    Private Sub frmArchivosParametros_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = Fenix_Datos_GT.mCONSTANTES._HEIGHT_VENTANA
            Me.Width = Fenix_Datos_GT.mCONSTANTES._WIDTH_VENTANA
            ' Sits 110 pixels below the main menu form's top edge, left-aligned with it.
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        tv.ExpandAll()
        txtPeriodo.Text = PeriodoUnMesAtras()
    End Sub

    Private Sub tv_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tv.NodeMouseDoubleClick
        ' The period is checked before the hardware key, so a bad period returns focus to the box
        ' without ever querying the key.
        If Not PeriodoOk(txtPeriodo.Text) Then
            MessageBox.Show("Período incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPeriodo.Focus()
            Exit Sub
        End If

        If Not mHARDKeyGT.VerificarConexionHARDKey() Then
            Exit Sub
        End If

        Dim NODO_ACTUAL As String = e.Node.Name

        ' Nodes are matched by Name, not by displayed text; a node whose name matches none of
        ' these cases does nothing.
        Select Case NODO_ACTUAL
            Case "NodoCalculos"
                ' Disposing the default instance after the modal dialog closes means the next
                ' double-click gets a fresh form with the new period.
                With frmListados_ddjj_f2002_calculos
                    .PERIODO = txtPeriodo.Text

                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoRetenciones"
                With frmListados_ddjj_IVA_F2002_retenciones_sufridas
                    .periodo = txtPeriodo.Text

                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoPercepciones"
                With frmListados_ddjj_IVA_F2002_percepciones_sufridas
                    .periodo = txtPeriodo.Text

                    .ShowDialog()
                    .Dispose()
                End With
        End Select
    End Sub
    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub txtPeriodo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPeriodo.GotFocus
        ' Selecting all lets a new period be typed straight over the old one.
        txtPeriodo.SelectAll()
    End Sub

    Private Sub txtPeriodo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPeriodo.KeyPress
        KeyPressed(e, KeyPressedENUM.JustNumbersAndBars)
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub tv_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tv.AfterSelect

    End Sub
End Class
