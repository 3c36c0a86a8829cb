' Fills the harvester-type combo box from the TIPOS_COSECHADOR table when the form is built. The
' rows are sorted by type and start with nothing selected. Pressing Escape calls the exit button's
' handler.
Imports Fenix_Datos_GT
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmListados_movimientos_compras_tiques_bascula_cuadrillero
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts as an always-true condition, so by itself it filters nothing.
    ''' </summary>
    Dim SQL_PARAMETROS_BUSCAR As String = "1 = 1"
    Dim nombre_modulo As String = "Listado de tiques de báscula"
    Dim errorenparametros As String = ""

    Public Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' The displayed text joins the trimmed type number, " - " and the description, so type 3
        ' shows as "3 - " followed by its description.
        Using adaptador As New SqlClient.SqlDataAdapter("SELECT TIPO, LTRIM(STR(TIPO)) + ' - ' + DESCRIPCION AS DESCRIPCION FROM TIPOS_COSECHADOR",
                                          CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim Data_set_Temporal As New DataTable
            adaptador.Fill(Data_set_Temporal)
            Dim bs = New BindingSource()
            bs.DataSource = Data_set_Temporal
            ' Sorts on the numeric TIPO column, not on the combined display text.
            bs.Sort = "TIPO"
            Me.txtTipo_cosechador.DisplayMember = "DESCRIPCION"
            Me.txtTipo_cosechador.ValueMember = "TIPO"
            Me.txtTipo_cosechador.DataSource = bs
            ' Set after binding so the box starts empty instead of on the first type.
            Me.txtTipo_cosechador.SelectedIndex = -1
        End Using

    End Sub

    Private Sub frmListados_movimientos_compras_tiques_bascula_cuadrillero_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            SalirToolStripButton_Click(sender, e)
        End If


    End Sub
End Class
