''' <summary>
''' Shows what the electronic-invoice service answered to one parameter query (tipos de moneda):
''' the rows in dt, and the errors and events of the answer in dtErrores and dtEventos. The caller
''' fills the three tables and shows it.
''' </summary>
Public Class frmHerramientas_consultas_web_service_tipos_moneda

    Public dt As New DataTable
    Public dtErrores As New DataTable
    Public dtEventos As New DataTable

    Public Sub New()
        InitializeComponent()
        dt.Columns.Add("tipo", GetType(String))
        dt.Columns.Add("descripcion", GetType(String))
        dt.Columns.Add("desde", GetType(String))
        dt.Columns.Add("hasta", GetType(String))
        For Each tabla As DataTable In {dtErrores, dtEventos}
            tabla.Columns.Add("codigo", GetType(String))
            tabla.Columns.Add("descripcion", GetType(String))
        Next
    End Sub

    Private Sub frmHerramientas_consultas_web_service_tipos_moneda_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dg.DataSource = dt
        dgErrores.DataSource = dtErrores
        dgEventos.DataSource = dtEventos
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dt.Rows.Count & " - ERRORES: " & dtErrores.Rows.Count & " - EVENTOS: " & dtEventos.Rows.Count
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
End Class
