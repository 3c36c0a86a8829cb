' Serves a raw-material movements report form: leaving the code box fills or clears its
' description, a function builds the scale-ticket SQL filter from the code, the date range and
' further search conditions, and two toolbar buttons check or uncheck every item in the list on
' the selected tab.
Imports Fenix_Datos_GT

Partial Public Class frmListados_movimientos_compras_materia_prima
    Inherits System.Windows.Forms.Form

#Region "DEFINICION DE DATOS"


#End Region

#Region "METODOS DE CLASE"


    Private Sub txtCodigo_materia_prima_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_materia_prima.LostFocus
        ' An unknown code clears the description, so no earlier text stays visible, and the method
        ' returns before the lookup.
        If Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo_materia_prima.Text) Then
            Me.txtDescripcion.Text = ""

            Exit Sub
        End If

        Me.txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(txtCodigo_materia_prima.Text, Nothing)

    End Sub

    Private Function SQL_TIQUES_BASCULA() As String

        ' Single quotes in the code are doubled, so O'B becomes 'O''B'. Both dates are parsed from
        ' the text boxes and written as yyyyMMdd strings, so text that is not a date makes
        ' Date.Parse throw. SQL_PARAMETROS_BUSCAR must give a condition, since it follows the
        ' final AND.
        Return oTIQUES_BASCULA.SQL & " WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND TIQUES_BASCULA.ANULADO = 0 AND TIQUES_BASCULA.CODIGO_MATERIA_PRIMA = '" & Replace(txtCodigo_materia_prima.Text, "'", "''") & "' AND TIQUES_BASCULA.FECHA >= '" & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND TIQUES_BASCULA.FECHA <= '" & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' AND " & SQL_PARAMETROS_BUSCAR

    End Function

#End Region

#Region "TOOL STRIP"

    Private Sub SeleccionarTodoToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SeleccionarTodoToolStripButton.Click
        ' Tab indexes 0 to 3 map to lvProveedores, lvCuadrilleros, lvChacra and lvMeses; any other
        ' index changes nothing.
        Select Case CInt(tc.SelectedIndex)
            Case 0
                For Each oItem As ListViewItem In lvProveedores.Items
                    oItem.Checked = True
                Next
            Case 1
                For Each oItem As ListViewItem In lvCuadrilleros.Items
                    oItem.Checked = True
                Next
            Case 2
                For Each oItem As ListViewItem In lvChacra.Items
                    oItem.Checked = True
                Next
            Case 3
                For Each oItem As ListViewItem In lvMeses.Items
                    oItem.Checked = True
                Next
        End Select

    End Sub

    Private Sub DeseleccionarTodoToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeseleccionarTodoToolStripButton.Click
        ' Uses the same tab-to-list mapping as the select-all handler.
        Select Case CInt(tc.SelectedIndex)
            Case 0
                For Each oItem As ListViewItem In lvProveedores.Items
                    oItem.Checked = False
                Next
            Case 1
                For Each oItem As ListViewItem In lvCuadrilleros.Items
                    oItem.Checked = False
                Next
            Case 2
                For Each oItem As ListViewItem In lvChacra.Items
                    oItem.Checked = False
                Next
            Case 3
                For Each oItem As ListViewItem In lvMeses.Items
                    oItem.Checked = False
                Next
        End Select

    End Sub

#End Region

End Class
