' Moves every purchase invoice item booked under one expense concept code onto another. The search
' buttons and the code boxes' focus handlers fill in each code and show its description. Aceptar
' checks the destination code, then runs one UPDATE inside a transaction, limited to the current
' REGISTRO_CUIT and to expense-concept items. It then reports how many rows changed and clears the
' form.
Imports Fenix_Datos_GT

Public Class frmHerramientasComprasReimputacionConceptoGastos

    Private Sub cmdBuscarConceptoGasto1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdBuscarConceptoGasto1.Click

        ' An empty result means the search produced no code, so the box is left unchanged.
        Dim mCodigo As String = mBuscar_items_gastos.BuscarConceptoGasto()

        If mCodigo <> "" Then
            Me.txtCodigo1.Text = mCodigo
            Me.txtCodigo1.Focus()
            ' Focusing the box and then sending TAB moves focus off it, which fires LostFocus and
            ' fills in the description.
            SendKeys.Send("{TAB}")
        End If

    End Sub

    Private Sub cmdBuscarConceptoGasto2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdBuscarConceptoGasto2.Click

        Dim mCodigo As String = mBuscar_items_gastos.BuscarConceptoGasto()

        If mCodigo <> "" Then
            Me.txtCodigo2.Text = mCodigo
            Me.txtCodigo2.Focus()
            SendKeys.Send("{TAB}")
        End If

    End Sub

    Private Sub txtCodigo1_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtCodigo1.GotFocus
        ' Selecting everything lets a newly typed code replace the old one.
        Me.txtCodigo1.SelectAll()
    End Sub

    Private Sub txtCodigo1_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtCodigo1.LostFocus
        ' Clearing the description for an unknown code keeps a stale description from staying on
        ' screen.
        If oTABLA_CONCEPTOS_GASTOS.EXISTE(Me.txtCodigo1.Text) = True Then
            Me.txtDescripcion1.Text = oTABLA_CONCEPTOS_GASTOS.SELECT_DESCRIPCION(Me.txtCodigo1.Text)
        Else
            Me.txtDescripcion1.Text = ""
        End If
    End Sub

    Private Sub txtCodigo2_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtCodigo2.GotFocus
        Me.txtCodigo2.SelectAll()
    End Sub

    Private Sub txtCodigo2_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtCodigo2.LostFocus
        If oTABLA_CONCEPTOS_GASTOS.EXISTE(Me.txtCodigo2.Text) = True Then
            Me.txtDescripcion2.Text = oTABLA_CONCEPTOS_GASTOS.SELECT_DESCRIPCION(Me.txtCodigo2.Text)
        Else
            Me.txtDescripcion2.Text = ""
        End If
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAceptar.Click

        ' Only the destination is validated; an unknown source code just matches no rows.
        If Me.txtCodigo2.Text.Trim = "" OrElse oTABLA_CONCEPTOS_GASTOS.EXISTE(Me.txtCodigo2.Text) = False Then
            MessageBox.Show("El concepto de gasto de destino no existe.",
                            "ATENCION",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Exclamation)
            Me.txtCodigo2.Focus()
            Exit Sub
        End If

        'Para compras
        Dim mCantidadActualizados As Integer
        Using mCnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            mCnn.Open()
            ' The command must get both this transaction and its connection, because ADO.NET
            ' rejects commands on a connection with a pending transaction unless they are
            ' enlisted.
            Dim mCommand As SqlClient.SqlTransaction = mCnn.BeginTransaction
            Using mComando As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS_ITEMS SET CODIGO = @NUEVO_CODIGO " &
                                                       "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND " &
                                                       "TIPO_CONCEPTO = @TIPO_CONCEPTO AND " &
                                                       "CODIGO = @CODIGO", mCommand.Connection, mCommand)
                mComando.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                mComando.Parameters.AddWithValue("@TIPO_CONCEPTO", mTiposGeneral.TiposConceptoCompraENUM.CONCEPTO_GASTOS)
                mComando.Parameters.AddWithValue("@CODIGO", Me.txtCodigo1.Text)
                mComando.Parameters.AddWithValue("@NUEVO_CODIGO", Me.txtCodigo2.Text)
                ' ExecuteNonQuery returns the number of changed rows; if 12 items carried the
                ' source code, the message reports 12.
                mCantidadActualizados = mComando.ExecuteNonQuery()
            End Using
            ' If anything throws before this point, disposing the connection rolls back the
            ' uncommitted update.
            mCommand.Commit()
        End Using

        MessageBox.Show("Proceso concluido." & vbNewLine & mCantidadActualizados & " registros han sido afectados.",
                        "ATENCION",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Information)

        ' The form is reset so the next reassignment starts from an empty source code.
        Me.txtCodigo1.Text = ""
        Me.txtCodigo2.Text = ""
        Me.txtDescripcion1.Text = ""
        Me.txtDescripcion2.Text = ""
        Me.txtCodigo1.Focus()

    End Sub

End Class
