Public Class frmBuscar_items_gastos1

    Public CANCELADO As Boolean = True
    ' The condition typed, for the caller's WHERE over TABLA_CONCEPTOS_GASTOS (1 = 1 when nothing was typed).
    Public SQL_WHERE As String = mCONSTANTES.CONST_FILTRO_NULO

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim condiciones As New List(Of String)
        ' Each word of the description must appear in it, in any order.
        For Each palabra As String In txtDescripcion.Text.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("_", "[_]").Split(" "c)
            If palabra <> "" Then condiciones.Add("TABLA_CONCEPTOS_GASTOS.DESCRIPCION LIKE '%" & palabra & "%'")
        Next
        If txtCodigo.Text.Trim <> "" Then
            condiciones.Add("TABLA_CONCEPTOS_GASTOS.CODIGO LIKE '%" & txtCodigo.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("_", "[_]") & "%'")
        End If
        SQL_WHERE = If(condiciones.Count = 0, mCONSTANTES.CONST_FILTRO_NULO, String.Join(" AND ", condiciones))
        CANCELADO = False
        Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Hide()
    End Sub

End Class
