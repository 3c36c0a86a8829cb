''' <summary>
''' Shows a tree of Misiones gross-income listings. Double-clicking a node opens the matching
''' listing form modally for the period typed in txtPeriodo. Load places the window according to
''' local configuration, expands the tree and fills in the period one month back. Each double-click
''' first checks the period and the hardware-key connection, and only then does the node name choose
''' the listing.
''' </summary>
Public Class frmListados_movimientos_agentes_ingresos_brutos_misiones

    Public flag_reiniciar As Boolean = False


    Private Sub frmArchivosParametros_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = Fenix_Datos_GT.mCONSTANTES._HEIGHT_VENTANA
            Me.Width = Fenix_Datos_GT.mCONSTANTES._WIDTH_VENTANA
            ' Outside MDI the window has a fixed size and sits 110 pixels below the menu form's
            ' top edge.
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        tv.ExpandAll()

        Me.txtPeriodo.Text = PeriodoUnMesAtras()
    End Sub

    Private Sub tv_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tv.NodeMouseDoubleClick

        If PeriodoOk(Me.txtPeriodo.Text) = False Then
            MessageBox.Show("Período incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPeriodo.Focus()
            Exit Sub
        End If

        If Not VerificarConexionHARDKey() Then Exit Sub


        ' The choice uses the node Name, not its caption. Nodes that match neither case, such as
        ' parent nodes, do nothing.
        Dim NodoActivo As String = e.Node.Name


        Select Case NodoActivo
            Case "NodoPercepcionesPracticadas"

                ' The default form instance gets the period before ShowDialog blocks. It is
                ' disposed afterwards so the next double-click gets a fresh instance.
                With frmListados_movimientos_ddjj_iibb_percepciones_practicadas_misiones
                    .PARAMETRO_PERIODO = Me.txtPeriodo.Text
                    .ShowDialog()
                    .Dispose()
                End With
                
            Case "NodoRetencionesPracticadas"

                ' This repeats the modal open-and-dispose steps used for perceptions, here for the
                ' retentions listing.
                With frmListados_movimientos_ddjj_iibb_retenciones_practicadas_misiones
                    .PARAMETRO_PERIODO = Me.txtPeriodo.Text
                    .ShowDialog()
                    .Dispose()
                End With
            Case Else

        End Select

    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click

        Me.Close()

    End Sub

    Private Sub txtPeriodo_GotFocus(sender As Object, e As EventArgs) Handles txtPeriodo.GotFocus
        txtPeriodo.SelectAll()
    End Sub

    'PRESIONAR ENTER EQUIVALE A PRESIONAR TAB, ESC PARA CANCELAR LA CARGA
    Private Sub txtPeriodo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPeriodo.KeyPress

        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.TAB_ENTER_ESC_DECIMAL_NUMERO)

    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub tv_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tv.AfterSelect

    End Sub
End Class
