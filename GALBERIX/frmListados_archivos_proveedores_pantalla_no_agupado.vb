' Loads supplier rows into a flat grid when the form opens and shows the row count in the status
' bar. The rows are limited to the current REGISTRO_CUIT plus the condition the caller put in
' FiltroSelect.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB

Public Class frmListados_archivos_proveedores_pantalla_no_agupado

    ''' <summary>
    ''' Set this before the form is shown. It is joined with AND as a raw SQL condition, so it must
    ''' be a complete predicate.
    ''' </summary>
    Public FiltroSelect As String
    Dim dtDataGrid As New DataTable()

    Private Sub frmListadosArchivosProveedores_pantalla_no_agupado_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Using cnTemp As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnTemp.Open()
            Dim Sql As String
            Sql = oTABLA_PROVEEDORES.SQL & " WHERE " & "REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " & FiltroSelect

            Using adListados As New SqlDataAdapter((Sql), cnTemp)
                adListados.Fill(dtDataGrid)

                Dim bsDataGrid As New BindingSource With {
                    .DataSource = dtDataGrid
                }

                ' The grid shows only the columns defined on it in the designer, not every field
                ' the query returns.
                dg.AutoGenerateColumns = False
                dg.DataSource = bsDataGrid

                ' The count is read after binding, so it reflects the rows just filled.
                RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString()

            End Using
        End Using
    End Sub

    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
End Class
