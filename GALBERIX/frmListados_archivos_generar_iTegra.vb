' Exports three '@'-separated text files for the current REGISTRO_CUIT into a folder the user
' picks: departments, families and PLU items. The Generate button first checks the price list
' code, then asks for the folder, then calls GrabarDepartamentos, GrabarFamilias and GrabarPLU in
' that order. Each writer fills a DataTable from SQL Server, writes its file and reports in
' TextBox1. The first writer replaces that text and the later two append to it, so the call order
' matters. An exception in any writer stops the remaining ones, but files already written stay on
' disk.
Imports System.IO
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports ZenlaNix
Public Class frmListados_archivos_generar_iTegra

    ''' <summary>
    ''' In MDI mode the form is placed at the origin and may be maximized; otherwise it gets a fixed
    ''' size and opens 110 pixels below the menu form.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        ' Configura el tamaño y posición del formulario.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
    End Sub

  
    Private Sub GenerarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerarToolStripButton1.Click
        Dim ff As New FolderBrowserDialog

        ' When the lookup returns Integer.MinValue, the user is told the price list is missing and
        ' nothing is asked or written.
        If (oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_TIQUES(mDB.REGISTRO_CUIT) = Integer.MinValue) Then
            oMessageBox.MostrarError("No se ha establecido el código de lista de precios para venta consumidor final.", "LISTADOS > ARCHIVOS > VENTAS > Genera archivo iTegra", _
                                     "Ingrese por ARCHIVOS > PARAMETROS y establezca el código de lista de precios para ventas a consumidor final y reintente.", Nothing)
            Exit Sub
        End If

        ff.ShowDialog()
        ' A cancelled dialog leaves SelectedPath empty, so no file is generated.
        If ff.SelectedPath <> "" Then
            Dim vPath As String = ff.SelectedPath
            Try
                GrabarDepartamentos(vPath)
                GrabarFamilias(vPath)
                GrabarPLU(vPath)
                MessageBox.Show("Proceso concluido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                oMessageBox.MostrarError(ex.Message, "LISTADOS > MOVIMIENTOS > Generar archivos iTegra > Generar", _
                                    "", Nothing)

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes one line per department of the CUIT as CODIGO@DESCRIPCION; for example, code 5 with
    ''' description "Carnes" becomes "5@Carnes".
    ''' </summary>
    Private Sub GrabarDepartamentos(ByVal PathFolder As String)
        Dim MiDT As New DataTable
        Dim consulta As String = "SELECT * FROM TABLA_DEPARTAMENTOS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT"

        Using Da As New SqlDataAdapter(consulta, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            Da.Fill(MiDT)
        End Using

        ' The path constructor overwrites any existing file rather than appending to it.
        Dim st As StreamWriter = New StreamWriter(PathFolder & "\ABMDepartamento.txt")
        For Each dr As DataRow In MiDT.Rows
            st.WriteLine(dr("CODIGO").ToString & "@" & dr("DESCRIPCION").ToString)
        Next
        st.Close()
        ' Assigning instead of appending clears the report left by a previous run.
        TextBox1.Text = "Se generó el archivo " & PathFolder & "\ABMDepartamento.txt con " & MiDT.Rows.Count.ToString & " departamentos."
    End Sub
    ''' <summary>
    ''' Only departments and families used by items flagged ACTUALIZA_BALANZAS = 1 are listed. The
    ''' inner joins drop items whose department or family code has no matching row. The GROUP BY
    ''' emits one line per department, family and description, so a family used in two departments
    ''' appears twice.
    ''' </summary>
    Private Sub GrabarFamilias(ByVal PathFolder As String)
        Dim MiDT As New DataTable
        Dim consulta As String = "SELECT TABLA_ITEMS_VENTA.CODIGO_DEPARTAMENTO, TABLA_ITEMS_VENTA.CODIGO_FAMILIA, TABLA_FAMILIAS_ITEMS.DESCRIPCION AS DESCRIPCION FROM TABLA_ITEMS_VENTA " & _
            "INNER JOIN TABLA_DEPARTAMENTOS_ITEMS ON TABLA_DEPARTAMENTOS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT And TABLA_DEPARTAMENTOS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_DEPARTAMENTO " & _
            "INNER JOIN TABLA_FAMILIAS_ITEMS ON TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT And TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA " & _
            "WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_ITEMS_VENTA.ACTUALIZA_BALANZAS = 1 " & _
            "GROUP BY TABLA_ITEMS_VENTA.CODIGO_DEPARTAMENTO, TABLA_ITEMS_VENTA.CODIGO_FAMILIA, TABLA_FAMILIAS_ITEMS.DESCRIPCION"
        Using Da As New SqlDataAdapter(consulta, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            Da.Fill(MiDT)
        End Using


        Dim st As StreamWriter = New StreamWriter(PathFolder & "\ABMFamilia.txt")
        For Each dr As DataRow In MiDT.Rows
            st.WriteLine(dr("CODIGO_DEPARTAMENTO").ToString & "@" & dr("CODIGO_FAMILIA").ToString & "@" & dr("DESCRIPCION").ToString)
        Next
        st.Close()
        TextBox1.Text &= vbNewLine & vbNewLine & "Se generó el archivo " & PathFolder & "\ABMFamilia.txt con " & MiDT.Rows.Count.ToString & " familias."
    End Sub
    Private Sub GrabarPLU(ByVal PathFolder As String)
        Dim clase As String = "01"

        ' A code of 0 is rejected here rather than in the click handler, so ABMPLU.txt is not
        ' written, yet the handler still reports "Proceso concluido".
        If oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_TIQUES(mDB.REGISTRO_CUIT) = 0 Then
            oMessageBox.MostrarError("La lista de precios para venta a consumidor final no está establecida.", "LISTADOS > ARCHIVOS > GENERAR ITEGRA", _
                                     "", Nothing)
            Exit Sub
        End If
        Dim MiDT As New DataTable
        ' Filters the base price query to items with a non-empty barcode that are flagged for
        ' scales, priced in the ticket price list, and sorted by ticket description.
        Dim Consulta As String = oTABLA_ITEMS_VENTA_PRECIOS.get_SQL(ZenlaNix.oConfiguracionLocalEmpresa.NUMERO_ALMACEN, 0) & _
            " WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO_BARRAS <> '' AND TABLA_LISTAS_PRECIOS.CODIGO = @CODIGO AND TABLA_ITEMS_VENTA.ACTUALIZA_BALANZAS = 1 " & _
            "ORDER BY TABLA_ITEMS_VENTA.DESCRIPCION_TIQUE"

        Using Da As New SqlDataAdapter(Consulta, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            Da.SelectCommand.Parameters.AddWithValue("@CODIGO", oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_TIQUES(mDB.REGISTRO_CUIT))
            Da.Fill(MiDT)
        End Using

        Dim nPLU As Integer = 0
        Using st As StreamWriter = New StreamWriter(PathFolder & "\ABMPLU.txt")
        For Each dr As DataRow In MiDT.Rows
            ' Rows with an empty or null department are skipped and not counted.
            If dr("CODIGO_DEPARTAMENTO").ToString <> "" Then
                ' The fields are barcode twice, ticket description twice, price, a P/N flag,
                ' department, family and the fixed class. Str always uses a period and adds a
                ' leading space for non-negative values, which LTrim removes, so 12.5 becomes
                ' "12.5". TIPO_CODIGO_BARRA 2 gives "P" and any other value gives "N". A null or
                ' out-of-range value makes CByte throw, and the click handler reports the error.
                Dim sLinea As String = dr("CODIGO_BARRAS").ToString & "@" & _
                        dr("CODIGO_BARRAS").ToString & "@" & dr("DESCRIPCION_TIQUE").ToString & "@" & dr("DESCRIPCION_TIQUE").ToString & "@" & _
                        LTrim(Str(CDec(dr("PRECIO_FINAL")))) & "@" & _
                        IIf(CByte(dr("TIPO_CODIGO_BARRA")) = 2, "P", "N").ToString & "@" & _
                        dr("CODIGO_DEPARTAMENTO").ToString & "@" & dr("CODIGO_FAMILIA").ToString & "@" & clase
                st.WriteLine(sLinea)
                nPLU += 1
            End If
        Next
        End Using
        ' nPLU counts only the lines written, which can be fewer than the rows read.
        TextBox1.Text &= vbNewLine & vbNewLine & "Se generó el archivo " & PathFolder & "\ABMPLU.txt con " & nPLU.ToString & " PLUs. (Items de venta)"
    End Sub

    Private Sub SalirToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub frmListados_archivos_generar_iTegra_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form through the same handler as the Exit button.
        If e.KeyCode = Keys.Escape Then
            SalirToolStripButton2_Click(sender, e)
        End If
    End Sub
End Class
