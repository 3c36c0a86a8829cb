''' <summary>
''' Collects the supplier search boxes into one SQL condition in Where, with every column prefixed
''' by TABLA_PROVEEDORES, so the caller's query must use that table name. Bounds, name words and the
''' document text each add a clause joined by AND, and Aceptar hides the form so Where and CANCELADO
''' stay readable.
''' </summary>
Public Class frmBuscarProveedores1

    Public CANCELADO As Boolean = True
    ' The condition typed, for the caller's WHERE (1 = 1 when nothing was typed).
    Public Where As String = mCONSTANTES.CONST_FILTRO_NULO

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim condiciones As New List(Of String)
        Dim numero As Integer
        If txtNumero_desde.Text.Trim <> "" Then
            ' TryParse accepts the spaces around the digits that the Trim test ignores, so " 12 "
            ' passes and adds NUMERO >= 12.
            If Not Integer.TryParse(txtNumero_desde.Text, numero) Then
                MessageBox.Show("Número desde incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_desde.Focus()
                Exit Sub
            End If
            condiciones.Add("TABLA_PROVEEDORES.NUMERO >= " & numero)
        End If
        If txtNumero_hasta.Text.Trim <> "" Then
            If Not Integer.TryParse(txtNumero_hasta.Text, numero) Then
                MessageBox.Show("Número hasta incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_hasta.Focus()
                Exit Sub
            End If
            condiciones.Add("TABLA_PROVEEDORES.NUMERO <= " & numero)
        End If
        ' Each word of the name must appear in it, in any order.
        For Each palabra As String In txtNombre.Text.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("_", "[_]").Split(" "c)
            If palabra <> "" Then condiciones.Add("TABLA_PROVEEDORES.NOMBRE LIKE '%" & palabra & "%'")
        Next
        If txtNumero_documento.Text.Trim <> "" Then
            ' The document text is trimmed and escaped as a whole, so inner spaces stay part of
            ' one substring instead of splitting it into words.
            condiciones.Add("TABLA_PROVEEDORES.NUMERO_DOCUMENTO LIKE '%" & txtNumero_documento.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("_", "[_]") & "%'")
        End If
        Where = If(condiciones.Count = 0, mCONSTANTES.CONST_FILTRO_NULO, String.Join(" AND ", condiciones))
        ' CANCELADO turns False only after Where is set, so an accepted dialog never carries an
        ' old condition.
        CANCELADO = False
        Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Hide()
    End Sub

End Class
