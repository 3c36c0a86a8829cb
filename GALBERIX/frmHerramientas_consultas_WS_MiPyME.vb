''' <summary>
''' Windows form for checking a web-service client, `oWSFECred`, which this form uses but does not
''' create, and for running one query through it. Two buttons call `FEDummy` and show either its
''' `authserver` or its `appserver` field in `txtRespuesta`. A third button asks for a CUIT, queries
''' with today's date and shows `montoDesde`.
''' </summary>
Public Class frmHerramientas_consultas_WS_MiPyME

    Private Sub frmHerramientas_consultas_web_service_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized
        Me.Width = Fenix_Datos_GT.mCONSTANTES._WIDTH_VENTANA
        Me.Height = Fenix_Datos_GT.mCONSTANTES._HEIGHT_VENTANA
    End Sub

    Private Sub FEDummyAuthServerToolStripButton2_Click(sender As Object, e As EventArgs) Handles FEDummyAuthServerToolStripButton2.Click
        Dim vobjDummy As FE.WSFECred.DummyResponseType = Nothing
        Me.Cursor = Cursors.WaitCursor
        Me.LogToolStripStatusLabel.Text = "Esperando respuesta..."
        ' Only this control is repainted here, because the call below runs on the UI thread and
        ' blocks painting until it returns.
        Me.txtRespuesta.Refresh()
        Try
            ' Any failure from the call or a missing `dummyReturn` lands in the text box. The
            ' cursor and status resets sit after the Try block, so they run either way.
            vobjDummy = oWSFECred.FEDummy
            Me.txtRespuesta.Text = vobjDummy.dummyReturn.authserver
        Catch ex As Exception
            Me.txtRespuesta.Text = ex.Message
        End Try
        Me.LogToolStripStatusLabel.Text = ""
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub FEDummyAppServerToolStripButton_Click(sender As Object, e As EventArgs) Handles FEDummyAppServerToolStripButton1.Click
        Dim vobjDummy As FE.WSFECred.DummyResponseType = Nothing
        Me.Cursor = Cursors.WaitCursor
        Me.LogToolStripStatusLabel.Text = "Esperando respuesta..."
        Me.txtRespuesta.Refresh()
        Try
            ' This is the same `FEDummy` call as the auth-server button. Only the field that gets
            ' shown differs.
            vobjDummy = oWSFECred.FEDummy
            Me.txtRespuesta.Text = vobjDummy.dummyReturn.appserver
        Catch ex As Exception
            Me.txtRespuesta.Text = ex.Message
        End Try
        vobjDummy = Nothing
        Me.LogToolStripStatusLabel.Text = ""
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub ConsultarMontoObligadoRecepcionToolStripButton1_Click(sender As Object, e As EventArgs) Handles ConsultarMontoObligadoRecepcionToolStripButton1.Click
        Dim vstrCUIT As String = ""
        Dim vobjRet As FE.WSFECred.ConsultarMontoObligadoRecepcionReturnType = Nothing

        ' InputBox returns an empty string both on Cancel and on blank input, so either case skips
        ' the query.
        vstrCUIT = InputBox("Ingrese la CUIT", "ATENCION")
        If vstrCUIT <> "" Then
            Try
                vobjRet = oWSFECred.ConsultarMontoObligadoRecepcion(vstrCUIT, Date.Today)
                Me.txtRespuesta.Text = vobjRet.montoDesde.ToString
            Catch ex As Exception
                ' Unlike the dummy buttons, errors here open a message dialog and leave
                ' `txtRespuesta` unchanged.
                Call Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error ejecutar el método.", "HERRAMIENTAS > CONSULTAS WS MIPYME", ex, Nothing)
            End Try
        End If
    End Sub

End Class
