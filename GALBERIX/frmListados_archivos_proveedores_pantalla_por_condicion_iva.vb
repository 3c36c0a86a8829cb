''' <summary>
''' Shows a grid of VAT condition types, filled by the caller through dtDataGrid1 before the form
''' loads. Entering a type's row queries the suppliers with that condition, the current registered
''' CUIT and the caller's FiltroSelect condition. Those suppliers appear in the second grid, sorted
''' by name, and Totaliza then puts their count in the status bar.
''' </summary>
Public Class frmListados_archivos_proveedores_pantalla_por_condicion_iva
    Public FiltroSelect As String
    Public dtDataGrid1 As DataSetListados_archivos_proveedores_pantalla_por_condicion_iva.TIPOS_CONDICION_IVADataTable
    ''' <summary>
    ''' Reused on every row change, so it keeps the columns from its first fill.
    ''' </summary>
    Dim dtDataGrid2 As New Data.DataTable
    Private Sub frmListadosArchivosProveedores_pantalla_por_condicion_iva_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dg1.AutoGenerateColumns = False
        dg1.DataSource = dtDataGrid1
    End Sub
    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        Using oBase As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oBase.Open()
            Dim sSQL As String
            ' FiltroSelect is appended after AND as raw SQL, so it must hold a valid condition.
            sSQL = Fenix_Datos_GT.oTABLA_PROVEEDORES.SQL & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_PROVEEDORES.CONDICION_IVA = @CONDICION_IVA AND " & FiltroSelect
            Using Adaptador As New SqlClient.SqlDataAdapter(sSQL, oBase)
                Adaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                Adaptador.SelectCommand.Parameters.AddWithValue("@CONDICION_IVA", dg1.Rows(e.RowIndex).Cells("dgc1Tipo").Value.ToString)
                ' Clearing first stops the previous type's suppliers from piling up with the new
                ' ones.
                dtDataGrid2.Rows.Clear()
                Adaptador.Fill(dtDataGrid2)
                Dim oBinding As New BindingSource
                oBinding.DataSource = dtDataGrid2
                oBinding.Sort = "NOMBRE"
                dg2.AutoGenerateColumns = False
                dg2.DataSource = oBinding
            End Using
        End Using
        ' Runs after dg2 is rebound, so the count matches the newly entered type.
        Totaliza()
    End Sub
    Public Sub Totaliza()
        RegistrosToolStripStatusLabel.Text = "Registros " & dg2.Rows.Count.ToString
    End Sub
End Class
