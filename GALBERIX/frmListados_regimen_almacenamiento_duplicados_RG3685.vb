' Positions itself on load from the local configuration: in MDI mode at the top-left corner,
' optionally maximized, and otherwise at a fixed size just below frmMenu. It then expands the tree
' and fills the period box from PeriodoUnMesAtras. Double-clicking a node checks the period, then
' the hardware key, and only then opens the matching listing form modally, passing it the period.
Imports ZenlaNix
Imports Fenix_Datos_GT

''' <summary>
''' Menú de listados del Regimen especial de almacenamiento de duplicados electrónicos y registración rg 3685
''' </summary>
''' 
Public Class frmListados_regimen_almacenamiento_duplicados_RG3685

    Public flag_reiniciar As Boolean = False

  

    Private Sub frmArchivosParametros_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If oConfiguracionLocal.INTERFAZ_MDI Then
            With Me
                .Top = 0
                .Left = 0

                If oConfiguracionLocal.FORMS_MAXIMIZED Then
                    .WindowState = FormWindowState.Maximized
                End If
            End With

        Else
            With Me
                .Height = mCONSTANTES._HEIGHT_VENTANA
                .Width = mCONSTANTES._WIDTH_VENTANA
                ' Sits 110 pixels below the main menu's top edge, aligned with its left edge.
                .Top = frmMenu.Top + 110
                .Left = frmMenu.Left


            End With

        End If

        tv.ExpandAll()

        txtPeriodo.Text = PeriodoUnMesAtras()

    End Sub

    Private Sub tv_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tv.NodeMouseDoubleClick
        ' The period is checked before anything else, so a bad value shows an error, returns focus
        ' to the box and opens nothing.
        If Not PeriodoOk(txtPeriodo.Text) Then

            MessageBox.Show("Período incorrecto.", "ATENCION",
                      MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPeriodo.Focus()

            Exit Sub
        End If

        ' When the key check fails, nothing opens and no message is shown here.
        If mHARDKeyGT.VerificarConexionHARDKey Then

            Dim v As String = e.Node.Name

            ' Only the node named NodoAlmacenamientoDuplicados opens a form; double-clicks on
            ' other nodes do nothing.
            Select Case v

                Case "NodoAlmacenamientoDuplicados"

                    With frmListados_regimen_almacenamiento_registracion_RG3685_2

                        ' The period is set before ShowDialog so the listing form already has it
                        ' when it opens.
                        .parametro_periodo = txtPeriodo.Text

                        .ShowDialog()
                        ' Disposing after the modal dialog closes means the next access to the
                        ' default instance creates a new form.
                        .Dispose()

                    End With

            End Select

        End If
    End Sub


    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub txtPeriodo_GotFocus(sender As Object, e As EventArgs) Handles txtPeriodo.GotFocus
        With Me.txtPeriodo
            ' Selecting the whole text lets typing replace the period outright.
            .SelectAll()
        End With
    End Sub

    Private Sub txtPeriodo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPeriodo.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloNumerosEnterito)

    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub tv_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tv.AfterSelect

    End Sub
End Class
