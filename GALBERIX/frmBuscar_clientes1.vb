''' <summary>
''' Builds a WHERE condition for customers or, through TABLA, for another table with NUMERO and
''' NOMBRE columns. Every column is prefixed with TABLA, so the caller's query must use that name.
''' The document box is shown and used only for TABLA_CLIENTES, and Aceptar writes Where and
''' CANCELADO and hides the form.
''' </summary>
Public Class frmBuscar_clientes1

    Public CANCELADO As Boolean = True
    ' The condition typed, for the caller's WHERE (1 = 1 when nothing was typed).
    Public Where As String = mCONSTANTES.CONST_FILTRO_NULO
    ' The table the condition names. The salesmen file sets TABLA_VENDEDORES, which has number
    ' and name but no document number.
    Public TABLA As String = "TABLA_CLIENTES"

    ''' <summary>
    ''' Runs on the first show, so TABLA must be set before then for the document label and box to
    ''' hide.
    ''' </summary>
    Private Sub frmBuscar_clientes1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label4.Visible = (TABLA = "TABLA_CLIENTES")
        txtNumero_documento.Visible = (TABLA = "TABLA_CLIENTES")
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim condiciones As New List(Of String)
        Dim numero As Integer
        If txtNumero_desde.Text.Trim <> "" Then
            If Not Integer.TryParse(txtNumero_desde.Text, numero) Then
                MessageBox.Show("Número desde incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_desde.Focus()
                Exit Sub
            End If
            ' With TABLA at its default and 10 typed, this adds TABLA_CLIENTES.NUMERO >= 10.
            condiciones.Add(TABLA & ".NUMERO >= " & numero)
        End If
        If txtNumero_hasta.Text.Trim <> "" Then
            If Not Integer.TryParse(txtNumero_hasta.Text, numero) Then
                MessageBox.Show("Número hasta incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_hasta.Focus()
                Exit Sub
            End If
            condiciones.Add(TABLA & ".NUMERO <= " & numero)
        End If
        ' Each word of the name must appear in it, in any order.
        For Each palabra As String In txtNombre.Text.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("_", "[_]").Split(" "c)
            If palabra <> "" Then condiciones.Add(TABLA & ".NOMBRE LIKE '%" & palabra & "%'")
        Next
        ' TABLA is checked as well, so text left in the hidden box is ignored.
        If TABLA = "TABLA_CLIENTES" AndAlso txtNumero_documento.Text.Trim <> "" Then
            condiciones.Add("TABLA_CLIENTES.NUMERO_DOCUMENTO LIKE '%" & txtNumero_documento.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("_", "[_]") & "%'")
        End If
        ' Joining with AND means every filled field must hold, and no filled field gives the null
        ' filter.
        Where = If(condiciones.Count = 0, mCONSTANTES.CONST_FILTRO_NULO, String.Join(" AND ", condiciones))
        CANCELADO = False
        Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Hide()
    End Sub

End Class
