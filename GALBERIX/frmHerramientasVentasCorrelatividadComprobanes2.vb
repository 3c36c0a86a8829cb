''' <summary>
''' Lists the rows of the dataset's INEXISTENTES table in a grid sorted by NUMERO, and shows the
''' table's row count in the status bar.
''' </summary>
Public Class frmHerramientasVentasCorrelatividadComprobanes2
    ''' <summary>
    ''' Must be assigned before the form loads, because the Load handler reads its INEXISTENTES
    ''' table.
    ''' </summary>
    Public PARAMETRO_DATASET_HERRAMIENTAS_VENTAS_CORRELATIVIDAD_COMPROVBANTES As DataSetHerramientas_ventas_correlatividad_comprobantes

    Private Sub frmHerramientasVentasCorrelatividadComprobanes2_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim bs As New BindingSource
        bs.DataSource = PARAMETRO_DATASET_HERRAMIENTAS_VENTAS_CORRELATIVIDAD_COMPROVBANTES.INEXISTENTES
        bs.Sort = "NUMERO" 'ASC
        ' The grid shows only its designer-defined columns.
        Me.dg.AutoGenerateColumns = False
        Me.dg.DataSource = bs
        Me.RegistrosToolStripStatusLabel1.Text = PARAMETRO_DATASET_HERRAMIENTAS_VENTAS_CORRELATIVIDAD_COMPROVBANTES.INEXISTENTES.Count.ToString.Trim
    End Sub
End Class
