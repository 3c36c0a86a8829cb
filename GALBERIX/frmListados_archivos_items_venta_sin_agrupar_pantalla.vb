' Loads the current company's sale items for one price list, given by
' PARAMETRO_CODIGO_LISTA_PRECIOS, into a grid sorted by description; Escape closes the form.
Imports System.Data.SqlClient

Public Class frmListados_archivos_items_venta_sin_agrupar_pantalla

    ''' <summary>
    ''' Set this before the form loads, because Load reads it into the query; if left unset it stays
    ''' 0.
    ''' </summary>
    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer

    Private Sub frmListados_archivos_items_ventaI_sin_agrupar_pantalla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim sSQL As String

        sSQL = oTABLA_ITEMS_VENTA_PRECIOS.SQL(oConfiguracionLocalEmpresa.NUMERO_ALMACEN)
        ' The filter and sort are appended to the base query for the configured warehouse, and
        ' their values are passed as parameters.
        sSQL = sSQL + " 
                          WHERE 
                          TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                          TABLA_LISTAS_PRECIOS.CODIGO = @CODIGO_LISTA_PRECIOS 
                          ORDER BY TABLA_ITEMS_VENTA.DESCRIPCION"

        Using adapter As New SqlDataAdapter(sSQL, mDB.CADENA_CONEXION_SQLSERVER())
            adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            adapter.SelectCommand.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", PARAMETRO_CODIGO_LISTA_PRECIOS)
            ' Creo la tabla donde se va a guardar y recuperar los datos
            Dim tabla As New DataTable
            adapter.Fill(tabla)
            ' Only the designer's columns are shown, so their bindings must match the query's
            ' column names.
            dg.AutoGenerateColumns = False
            dg.DataSource = tabla
        End Using

        Me.RegistrosToolStripStatusLabel2.Text = "REGISTROS: " & dg.Rows.Count.ToString

    End Sub
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Inicializaciones necesarias despues de InitializeComponent()
        Me.dgcPrecio_venta.DefaultCellStyle.Format = mVariablesGlobales.FORMATO_PRECIO()
        Me.dgcPrecio_final.DefaultCellStyle.Format = mVariablesGlobales.FORMATO_PRECIO()

    End Sub

    Private Sub frmListados_archivos_items_venta_sin_agrupar_pantalla_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub

End Class
