' Exports three delimited text files for the current mDB.REGISTRO_CUIT into a folder the user
' picks: departments, families, then PLU items with prices. The click handler first checks that a
' price list code is set for the CUIT, then asks for the folder and calls the three writers in a
' fixed order. Each writer fills a DataTable through a parameterized SqlDataAdapter, writes one
' line per row and reports the result in TextBox1. The first writer replaces that text and the
' other two append to it. An exception in any writer stops the ones after it and is shown through
' oMessageBox.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla

Public Class frmListados_archivos_generar_qendra

#Region "INICIO DEL FORMULARIO"

    Public Sub New()
        InitializeComponent()

        ' In MDI mode the form is pinned to the top-left corner and may be maximized. Otherwise it
        ' gets a fixed size and sits 110 pixels below frmMenu, aligned with its left edge.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = mCONSTANTES._HEIGHT_VENTANA
            Me.Width = mCONSTANTES._WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
    End Sub

#End Region


#Region "GENERAR ARCHIVO TEXTO"
    Private Sub GenerarToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GenerarToolStripButton1.Click
        ' Integer.MinValue from this lookup is treated as no price list configured, and no folder
        ' is requested.
        If oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_TIQUES(mDB.REGISTRO_CUIT) = Integer.MinValue Then
            oMessageBox.MostrarError("No se ha establecido el código de lista de precios para venta consumidor final.", _
                                     "LISTADOS > ARCHIVOS > VENTAS > Genera archivo iTegra", _
                                     "Ingrese por ARCHIVOS > PARAMETROS y establezca el código de lista de precios para ventas a consumidor final y reintente.", _
                                     Nothing)
        Else
            Dim PathFolder As New FolderBrowserDialog
            Call PathFolder.ShowDialog()
            ' The dialog result is not checked, so an empty SelectedPath is what stops the export.
            If PathFolder.SelectedPath <> "" Then
                Dim PathFileName As String = PathFolder.SelectedPath
                Try
                    ' Order matters because GrabarDepartamentos overwrites TextBox1 and the next
                    ' two append to it. Files written before an exception remain on disk.
                    Call GrabarDepartamentos(PathFileName)
                    Call GrabarFamilias(PathFileName)
                    Call GrabarPLU(PathFileName)
                    MessageBox.Show("Proceso concluido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    oMessageBox.MostrarError(ex.Message, "LISTADOS > MOVIMIENTOS > Generar archivos iTegra > Generar", "", Nothing)
                End Try
            End If
        End If
    End Sub

    Private Sub GrabarDepartamentos(ByVal PathFolder As String)
        Dim oDT As New DataTable
        ' The adapter opens and closes the connection itself during Fill.
        Using oDA As New SqlDataAdapter("SELECT * FROM TABLA_DEPARTAMENTOS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            Call oDA.Fill(oDT)
        End Using

        ' Passing a path to the StreamWriter constructor overwrites any existing file of that
        ' name.
        Dim fsArchivoSalida As New IO.StreamWriter(PathFolder & "\ABMDepartamento.txt")
        For Each oDR As DataRow In oDT.Rows
            ' Each line is CODIGO@DESCRIPCION. For example, code 3 with description LACTEOS gives
            ' "3@LACTEOS".
            Call fsArchivoSalida.WriteLine(oDR.Item("CODIGO").ToString & "@" & oDR.Item("DESCRIPCION").ToString)
        Next oDR
        fsArchivoSalida.Close()
        Me.TextBox1.Text = "Se generó el archivo " & PathFolder & "\ABMDepartamento.txt con " & oDT.Rows.Count.ToString & " departamentos."
    End Sub

    Private Sub GrabarFamilias(ByVal PathFolder As String)
        Dim oDT As New DataTable
        ' The inner joins keep only items whose department and family exist for the same CUIT and
        ' whose ACTUALIZA_BALANZAS is 1. GROUP BY then yields one row per department, family and
        ' description, so families with no such items are not exported.
        Dim SQL As String = "SELECT TABLA_ITEMS_VENTA.CODIGO_DEPARTAMENTO, TABLA_ITEMS_VENTA.CODIGO_FAMILIA, TABLA_FAMILIAS_ITEMS.DESCRIPCION AS DESCRIPCION " & _
        "FROM TABLA_ITEMS_VENTA INNER JOIN TABLA_DEPARTAMENTOS_ITEMS ON TABLA_DEPARTAMENTOS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT And TABLA_DEPARTAMENTOS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_DEPARTAMENTO INNER JOIN " & _
        "TABLA_FAMILIAS_ITEMS ON TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT And TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA " & _
        "WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT " & _
        "AND TABLA_ITEMS_VENTA.ACTUALIZA_BALANZAS = 1 " & _
        "GROUP BY TABLA_ITEMS_VENTA.CODIGO_DEPARTAMENTO, TABLA_ITEMS_VENTA.CODIGO_FAMILIA, TABLA_FAMILIAS_ITEMS.DESCRIPCION"
        Using oDA As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            oDA.Fill(oDT)
        End Using

        Dim fsArchivoSalida As New IO.StreamWriter(PathFolder & "\ABMFamilia.txt")
        For Each oDR As DataRow In oDT.Rows
            ' Each line is department@family@description, for example "3@12@QUESOS".
            Call fsArchivoSalida.WriteLine(oDR.Item("CODIGO_DEPARTAMENTO").ToString & "@" & oDR.Item("CODIGO_FAMILIA").ToString & "@" & oDR.Item("DESCRIPCION").ToString)
        Next oDR
        fsArchivoSalida.Close()
        TextBox1.Text &= vbCrLf & vbCrLf & "Se generó el archivo " & PathFolder & "\ABMFamilia.txt con " & oDT.Rows.Count.ToString & " familias."
    End Sub


    Private Sub GrabarPLU(ByVal PathFolder As String)
        'DIP: Setor secundario
        'Cod Interno: código de barras
        'ValorUF:	Precio Unitario Fraccionario
        'ValorUni:	Precio Unitario
        'TipoPeso: U = Unitario F = Fraccionario P = Pesable
        'QtMKT:	Soporte en cantidad de catálogos 

        If oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_TIQUES(mDB.REGISTRO_CUIT) = 0 Then
            oMessageBox.MostrarError("La lista de precios para venta a consumidor final no está establecida.", _
                                     "LISTADOS > ARCHIVOS > GENERAR ITEGRA", _
                                     "", _
                                     Nothing)
            Exit Sub
        End If

        Dim oDT As New DataTable
        ' The base SELECT comes from get_SQL for the local store number. The appended WHERE
        ' filters by CUIT, a non-empty barcode, the configured price list and the scale flag, then
        ' orders rows by ticket description.
        Dim SQL As String = oTABLA_ITEMS_VENTA_PRECIOS.get_SQL(oConfiguracionLocalEmpresa.NUMERO_ALMACEN, 0) & _
            " WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT " & _
            "AND TABLA_ITEMS_VENTA.CODIGO_BARRAS <> '' " & _
            "AND TABLA_LISTAS_PRECIOS.CODIGO = @CODIGO " & _
            "AND TABLA_ITEMS_VENTA.ACTUALIZA_BALANZAS = 1 " & _
            "ORDER BY TABLA_ITEMS_VENTA.DESCRIPCION_TIQUE"
        Using oDA As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            ' The price list code is read again with the same call used by both guards.
            oDA.SelectCommand.Parameters.AddWithValue("@CODIGO", oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_TIQUES(mDB.REGISTRO_CUIT))
            oDA.Fill(oDT)
        End Using

        Dim fsArchivoSalida As New IO.StreamWriter(PathFolder & "\ABMPLU.txt")
        ' nPLU counts only the lines written, so it can be lower than oDT.Rows.Count.
        Dim nPLU As Integer = 0
        ' Finally closes the file even if a conversion fails, and the exception then reaches the
        ' click handler.
        Try
        For Each oDR As DataRow In oDT.Rows
            ' Rows with an empty or DBNull department code are skipped, because DBNull.ToString
            ' gives "".
            If oDR.Item("CODIGO_DEPARTAMENTO").ToString <> "" Then
                ' Str always uses "." as the decimal separator and adds a leading space that LTrim
                ' removes. For example, department 3, barcode 2012345, description QUESO CREMOSO X
                ' KG (exactly 18 characters), price 1250.5 and TIPO_CODIGO_BARRA 2 give
                ' "3;2012345;QUESO CREMOSO X KG;2012345;1250.5;1250.5;P;0;;". Any other type code
                ' gives U.
                Dim NewLine = oDR.Item("CODIGO_DEPARTAMENTO").ToString & ";" & _
                    oDR.Item("CODIGO_BARRAS").ToString & ";" & _
                    Strings.Left(oDR.Item("DESCRIPCION_TIQUE").ToString.Replace("@", "-").Replace(";", "-"), 18) & ";" & _
                    oDR.Item("CODIGO_BARRAS").ToString & ";" & _
                    LTrim(Str(CDec(oDR.Item("PRECIO_FINAL")))) & ";" & _
                    LTrim(Str(CDec(oDR.Item("PRECIO_FINAL")))) & ";" & _
                    IIf(CByte(oDR.Item("TIPO_CODIGO_BARRA")) = 2, "P", "U").ToString & ";" & _
                    "0;" & _
                    ";"
                Call fsArchivoSalida.WriteLine(NewLine)
                nPLU += 1
            End If
        Next oDR
        Finally
            fsArchivoSalida.Close()
        End Try
        ' This reports lines written rather than rows read.
        TextBox1.Text &= vbCrLf & vbCrLf & "Se generó el archivo " & PathFolder & "\ABMPLU.txt con " & nPLU.ToString & " PLUs. (Items de venta)"
    End Sub

#End Region

    Private Sub SalirToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SalirToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape closes the form through the same handler as the exit button.
    ''' </summary>
    Private Sub frmListados_archivos_generar_iTegra_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Call SalirToolStripButton2_Click(sender, e)
        End If
    End Sub

End Class
