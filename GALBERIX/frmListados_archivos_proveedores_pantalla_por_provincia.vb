' Shows a province list in dg1, which the caller supplies through dtDataGrid1 before the form
' loads. For each province row the user enters, it loads that province's suppliers into dg2. Each
' row change opens a connection and builds a query from oTABLA_PROVEEDORES.SQL, limited to
' REGISTRO_CUIT, the province and the caller's FiltroSelect condition. It then refills the shared
' dtDataGrid2 table and rebinds dg2, and Totaliza shows dg2's row count in the status bar.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Public Class frmListados_archivos_proveedores_pantalla_por_provincia
    Public FiltroSelect As String
    ''' <summary>
    ''' Must be set before the form loads, since Load binds dg1 to it only once.
    ''' </summary>
    Public dtDataGrid1 As DataSetListadosArchivos_proveedores_pantalla_por_provincia.TIPOS_PROVINCIASDataTable
    ''' <summary>
    ''' Reused on every row change, so only its rows are replaced between provinces.
    ''' </summary>
    Dim dtDataGrid2 As New DataTable
    Private Sub frmListadosArchivosProveedores_pantalla_por_provincia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dg1.AutoGenerateColumns = False
        dg1.DataSource = dtDataGrid1
    End Sub
    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()

            '  si tiene codigo de provincia busca los proveedores que estan dentro de esa provincia
            '------------------------------------------------------------------------------------------
            If CShort(dg1.Rows(e.RowIndex).Cells("dgc1Codigo").Value) <> -32768 Then
                Dim SQL_string As String = oTABLA_PROVEEDORES.SQL & " WHERE " &
                                          "REGISTRO_CUIT = @REGISTRO_CUIT AND " &
                                          "TABLA_PROVEEDORES.CODIGO_PROVINCIA = @CODIGO_PROVINCIA AND " & FiltroSelect
                Using dta As New SqlDataAdapter(SQL_string, cn)
                    dta.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    dta.SelectCommand.Parameters.AddWithValue("@CODIGO_PROVINCIA", dg1.Rows(e.RowIndex).Cells("dgc1Codigo").Value)
                    ' Cleared first, otherwise Fill would add this province's suppliers to the
                    ' previous one's rows.
                    dtDataGrid2.Rows.Clear()
                    dta.Fill(dtDataGrid2)
                    Dim bs2 As New BindingSource
                    bs2.DataSource = dtDataGrid2
                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = bs2
                End Using
            Else

                '  si no tiene codigo de provincia busca los proveedores que no tienen provincia
                '------------------------------------------------------------------------------------------
                Dim SQL_string As String = oTABLA_PROVEEDORES.SQL & " WHERE " &
                                         "REGISTRO_CUIT = @REGISTRO_CUIT AND " &
                                         "TABLA_PROVEEDORES.CODIGO_PROVINCIA IS NULL AND " & FiltroSelect
                Using dta As New SqlDataAdapter(SQL_string, cn)
                    dta.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    dtDataGrid2.Rows.Clear()
                    dta.Fill(dtDataGrid2)
                    Dim bs2 As New BindingSource
                    bs2.DataSource = dtDataGrid2
                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = bs2
                End Using
            End If
        End Using
        ' Runs after either branch, so the count follows the newly bound dg2.
        Totaliza()
    End Sub
    Sub Totaliza()
        RegistrosToolStripStatusLabel.Text = "Registros " & dg2.Rows.Count.ToString
    End Sub
End Class
