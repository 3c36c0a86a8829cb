' Lets the user enter a period and double-click a tree node to produce one of three agent listings
' for it. On load, the window is placed according to local configuration and the period is
' prefilled. The double-click handler checks the period, then the hardware key. For the chosen
' node it resets the shared dataset on oListados_movimientos_afip_agentes, fills it with the
' matching calculation, and opens the matching preview form only if rows came back. The row count
' it checks comes from that same shared dataset, so the reset must come before each calculation.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmListados_ddjj_agentes_afip

    Public flag_reiniciar As Boolean = False

    Private Sub frmArchivosParametros_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' In MDI mode the form sits at the parent's top-left corner; otherwise it gets a fixed
        ' size and is placed 110 pixels below the menu form's top, aligned with its left edge.
        If oConfiguracionLocal.INTERFAZ_MDI Then

            Me.Top = 0
            Me.Left = 0

            If oConfiguracionLocal.FORMS_MAXIMIZED = True Then Me.WindowState = FormWindowState.Maximized

        Else

            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA

            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left

        End If

        ' All nodes are expanded so every listing node can be double-clicked without opening its
        ' group first.
        tv.ExpandAll()

        ' The default period comes from PeriodoUnMesAtras; the user can overwrite it before
        ' choosing a listing.
        Me.txtPeriodo.Text = PeriodoUnMesAtras()

    End Sub

    Private Sub tv_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tv.NodeMouseDoubleClick

        ' The period is checked before any calculation; on failure focus goes back to the box, and
        ' its GotFocus handler selects the text so it can be typed over.
        If PeriodoOk(txtPeriodo.Text) = False Then

            MessageBox.Show("Período incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            txtPeriodo.Focus()
            Exit Sub

        End If

        ' Without a verified hardware key the handler stops here, and nothing is calculated or
        ' shown.
        If Not VerificarConexionHARDKey() Then Exit Sub

        ' Nodes are matched by Name, not display text; any other node, such as a group parent,
        ' falls through and does nothing.
        Select Case e.Node.Name

            Case "NodoPercepcionesIVAPracticadas"

                oListados_movimientos_afip_agentes.NuevoDSF744()

                Me.Cursor = Cursors.WaitCursor
                oListados_movimientos_afip_agentes.CalculosPercepcionesIVA(txtPeriodo.Text)
                Me.Cursor = Cursors.Default

                ' Zero rows means only a warning is shown and the preview form is never opened.
                If (oListados_movimientos_afip_agentes.dsF744.F744.Count = 0) Then

                    oMessageBox.MostrarExclamacion("No se enctraron percepciones en el período indicado.", "LISTADOS > DDJJ AGENTES AFIP > RETENCIONES")
                    Exit Sub

                Else

                    ' The default form instance receives the period before ShowDialog so its
                    ' report can use it; disposing it afterwards means the next double-click gets
                    ' a new default instance.
                    With frmListados_ddjj_agentes_iva_percepciones

                        .PARAMETRO_PERIODO = txtPeriodo.Text
                        .ShowDialog()
                        .Dispose()

                    End With

                End If

            Case "NodoRetencionesIVAPracticadas"

                oListados_movimientos_afip_agentes.NuevoDSF744()

                Me.Cursor = Cursors.WaitCursor
                oListados_movimientos_afip_agentes.CalculosRetencionesIVA(txtPeriodo.Text)
                Me.Cursor = Cursors.Default

                If (oListados_movimientos_afip_agentes.dsF744.F744.Count = 0) Then

                    oMessageBox.MostrarExclamacion("No se enctraron retenciones en el período indicado.", "LISTADOS > DDJJ AGENTES AFIP > RETENCIONES")
                    Exit Sub

                Else

                    With frmListados_ddjj_agentes_iva_retenciones

                        .PARAMETRO_PERIODO = txtPeriodo.Text
                        .ShowDialog()
                        .Dispose()

                    End With

                End If

            ' Same sequence as the two IVA cases, only the calculation and the preview form
            ' differ; all three share the one dataset.
            Case "NodoRetencionesGananciasPracticadas"

                oListados_movimientos_afip_agentes.NuevoDSF744()

                Me.Cursor = Cursors.WaitCursor
                oListados_movimientos_afip_agentes.CalculosRetencionesGanancias(txtPeriodo.Text)
                Me.Cursor = Cursors.Default

                If (oListados_movimientos_afip_agentes.dsF744.F744.Count = 0) Then

                    oMessageBox.MostrarExclamacion("No se enctraron retenciones en el período indicado.", "LISTADOS > DDJJ AGENTES AFIP > RETENCIONES")
                    Exit Sub

                Else

                    With frmListados_ddjj_agentes_retenciones_ganancias

                        .PARAMETRO_PERIODO = txtPeriodo.Text
                        .ShowDialog()
                        .Dispose()

                    End With

                End If

        End Select

    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click

        Me.Close()

    End Sub

    Private Sub txtPeriodo_GotFocus(sender As Object, e As EventArgs) Handles txtPeriodo.GotFocus

        txtPeriodo.SelectAll()

    End Sub

    Private Sub txtPeriodo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPeriodo.KeyPress

        ' Keystrokes pass through the shared KeyPressed filter in SoloNumeros mode before
        ' PeriodoOk ever sees the text.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloNumeros)

    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click

        ' The toolbar button closes the form exactly like cmdSalir.
        Me.Close()

    End Sub

    Private Sub tv_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tv.AfterSelect

    End Sub

End Class
