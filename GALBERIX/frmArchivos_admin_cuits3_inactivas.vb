' Lists the inactive companies (ACTIVO = 0) of TABLA_CUITS by name and lets the user pick one.
' Load fills dtCUITS and binds it to the grid; Aceptar or a double-click copies the chosen row's
' REGISTRO into registro and clears cancelado. Both buttons hide the form instead of closing it,
' so the caller can still read those fields.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class frmArchivos_admin_cuits3_inactivas

    ' The caller activates the chosen company (registro) when cancelado is False.
    Public cancelado As Boolean = True
    Public registro As Integer

    Dim dtCUITS As New DataTable

    Private Sub frmArchivos_admin_cuits3_inactivas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cancelado = True
        Try
            Using cnLec = New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                cnLec.Open()
                Using daArchivo = New SqlDataAdapter("SELECT REGISTRO, CUIT, NOMBRE FROM TABLA_CUITS WHERE ACTIVO = 0 ORDER BY NOMBRE", cnLec)
                    ' Clearing first makes a refill replace the rows instead of appending to them.
                    dtCUITS.Clear()
                    daArchivo.Fill(dtCUITS)
                End Using
            End Using
        Catch ex As Exception
            ' On a failed query only the message is shown, and the grid is still bound to whatever
            ' dtCUITS holds.
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        dg.AutoGenerateColumns = False
        ' Columns are added only once. REGISTRO gets no column but stays in each bound row.
        If dg.Columns.Count = 0 Then
            dg.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "dgcCuit", .HeaderText = "CUIT", .DataPropertyName = "CUIT", .Width = 110})
            dg.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "dgcNombre", .HeaderText = "NOMBRE", .DataPropertyName = "NOMBRE", .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill})
        End If
        dg.DataSource = dtCUITS
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("No hay empresas inactivas seleccionadas.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The key is read from the bound DataRowView because no grid cell holds REGISTRO.
        registro = CInt(CType(dg.CurrentRow.DataBoundItem, DataRowView)("REGISTRO"))
        cancelado = False
        Me.Hide()
    End Sub

    Private Sub dg_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dg.CellDoubleClick
        ' A RowIndex of -1 is the header, so double-clicking it selects nothing.
        If e.RowIndex >= 0 Then cmdAceptar_Click(sender, e)
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

End Class
