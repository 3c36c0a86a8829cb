' Sets one e-mail address on each selected sales invoice in the grid dg. The user must pass a
' modify-permission check, enter an address in a dialog and confirm. Each selected row is then
' updated through oVENTAS_FACTURAS.UPDATE_MAIL inside one SQL transaction, and the loop stops at
' the first row that fails the archive or annulment check. Afterwards every selected row is
' removed from the grid, and its record is queried again and appended to dtREGISTROS.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Generacion_Factuas_Borrador_GT
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmMovimientos_ventas_facturacion
    Inherits System.Windows.Forms.Form

    Private Sub CambiarEmailToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CambiarEmailToolStripMenuItem.Click

        Dim sEmail As String

        ' Without modify permission the handler returns silently.
        If Not oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then
            Exit Sub
        End If
        ' When no row is selected, the current row is selected so that the SelectedRows loops
        ' below act on it.
        If dg.SelectedRows.Count = 0 Then
            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                dg.CurrentRow.Selected = True
            End If
        End If

        With frmMovimientos_ventas_facturas_electronicas_Cambiar_direccion_email
            ' sEmail has not been assigned yet, so the dialog opens with an empty text box.
            .txtMail.Text = sEmail
            .ShowDialog()

            ' Any result other than Cancel takes the typed text. Cancelling, or leaving the box
            ' blank, ends the handler at the empty check below.
            If Not .DialogResult = Windows.Forms.DialogResult.Cancel Then
                sEmail = .txtMail.Text
            Else
                sEmail = ""
            End If
            .Dispose()
        End With


        If sEmail = "" Then
            Exit Sub
        End If

        If oMessageBox.MostrarPregunta(dg.SelectedRows.Count & " registros van a ser actualizados." & ControlChars.NewLine & "Continúa?", _
                                       "MOVIMIENTOS > VENTAS > FACTURACION > Actualizar fecha", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Dim nCantidad As Integer = 0

        Using cnMAIN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnMAIN.Open()

            Dim transaction As SqlTransaction = cnMAIN.BeginTransaction

            ' All updates share one transaction. Exit For leaves the remaining rows unprocessed,
            ' but the Commit after the loop still keeps the rows already updated.
            For Each row As DataGridViewRow In dg.SelectedRows

                Dim nNumeroLocal As Byte = row.Cells(dgcNumero_local.Name).Value
                Dim nRegistro As Integer = row.Cells(dgcRegistro.Name).Value

                ' The archive-flag check runs only when P_NUMERO_LOCAL is nonzero.
                If Not mDB.P_NUMERO_LOCAL = 0 Then
                    If Not oVENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(nNumeroLocal, nRegistro) Then
                        oMessageBox.MostrarError("El registro " & nRegistro & " ya fue transmitido al Servidor Central.", "MOVIMIENTOS > REMITOS > Modificar", "", Nothing)
                        Exit For
                    End If
                End If

                If oVENTAS_FACTURAS.SELECT_ANULADO(nNumeroLocal, nRegistro) Then
                    MessageBox.Show("La factura está había sido anulada.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit For
                End If

                oVENTAS_FACTURAS.UPDATE_MAIL(transaction, nNumeroLocal, nRegistro, sEmail)

                nCantidad += 1
            Next

            transaction.Commit()

            Dim nIndice As Integer

            ' The upper bound is fixed when the loop starts, so it runs once per originally
            ' selected row. Removing a row drops it from SelectedRows, so index 0 is always the
            ' next one. With 3 rows selected, the passes take the first, then the second, then the
            ' third.
            For nIndice = 0 To dg.SelectedRows.Count - 1

                Dim row As DataGridViewRow = dg.SelectedRows(0)

                Dim nNumeroLocal As Byte = row.Cells(dgcNumero_local.Name).Value
                Dim nRegistro As Integer = row.Cells(dgcRegistro.Name).Value

                dg.Rows.Remove(row)

                ' Rebuilds the invoice query with the DOLARES conversion type, filtered to a
                ' single invoice by REGISTRO_CUIT, local number and register.
                Dim sSQL As String = oVENTAS_FACTURAS.get_SQL(mTiposGeneral.TiposConversionMonetariaENUM.DOLARES) & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = @REGISTRO"

                Using dACTUAL As New SqlDataAdapter(sSQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    dACTUAL.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    dACTUAL.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", nNumeroLocal)
                    dACTUAL.SelectCommand.Parameters.AddWithValue("@REGISTRO", nRegistro)

                    Dim tACTUAL As New DataTable
                    dACTUAL.Fill(tACTUAL)

                    ' Rows(0) is the matching invoice, and it is appended to dtREGISTROS.
                    dtREGISTROS.ImportRow(tACTUAL.Rows(0))
                End Using
            Next
        End Using

        ' nCantidad counts only the UPDATE_MAIL calls, not the rows reloaded above.
        oMessageBox.MostrarInformacion(nCantidad.ToString & " registros han sidio actualizados.", "MOVIMIENTOS > VENTAS > FACTURACION > Cambiar e-mail.")

    End Sub

End Class
