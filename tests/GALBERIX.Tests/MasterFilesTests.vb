' Tests of the master-file screens and searches (006): a supplier is added through the supplier screen
' (frmArchivos_proveedores_grabar) against the SQL Server stand-in (127.0.0.1:1433) and found again through
' its search (oBuscar_proveedor / frmBuscar_proveedor). Forms are shown and clicked under Xvfb.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Xunit

<Collection("mDB")>
Public Class MasterFilesTests

    Private ReadOnly base As String = "GT_ARCHIVOS_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
    Private Const SERVIDOR As String = "127.0.0.1,1433"

    Public Sub New()
        oSQLServerManagement.CREATE_DATABASE(SERVIDOR, "", base, "", "sa", "standin")
        mDB.ParametrosConexionBaseDatos(SERVIDOR, "", "sa", "standin", base)
        mDB.REGISTRO_CUIT = 7
        mDB.USUARIO = "SUPERVISOR"
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs = cn.BeginTransaction()
            oTABLA_PROVEEDORES.CREATE(trs)
            oTABLA_PROVEEDORES_OPERADOR_INYM.CREATE(trs)
            oGT_MODULOS_HABILITADOS.CREATE(trs)
            ' the code tables the supplier screen fills its lists from (other parts' tables, with the columns read)
            For Each sql As String In {
                "CREATE TABLE TIPOS_DOCUMENTO (TIPO SMALLINT NOT NULL PRIMARY KEY, DESCRIPCION NVARCHAR(100), ADMITE_PROVEEDOR BIT)",
                "INSERT INTO TIPOS_DOCUMENTO (TIPO, DESCRIPCION, ADMITE_PROVEEDOR) VALUES (1, 'CUIT', 1), (99, 'SIN IDENTIFICAR', 0)",
                "CREATE TABLE TIPOS_CONDICION_IVA_EMPRESA (TIPO TINYINT NOT NULL PRIMARY KEY, DESCRIPCION NVARCHAR(100))",
                "INSERT INTO TIPOS_CONDICION_IVA_EMPRESA (TIPO, DESCRIPCION) VALUES (1, 'IVA RESPONSABLE INSCRIPTO')",
                "CREATE TABLE TIPOS_PROVINCIA (CODIGO TINYINT NOT NULL PRIMARY KEY, NOMBRE NVARCHAR(50))",
                "INSERT INTO TIPOS_PROVINCIA (CODIGO, NOMBRE) VALUES (14, 'MISIONES')",
                "CREATE TABLE TIPOS_CONDICION_VENTA (TIPO TINYINT NOT NULL PRIMARY KEY, DESCRIPCION NVARCHAR(100))",
                "INSERT INTO TIPOS_CONDICION_VENTA (TIPO, DESCRIPCION) VALUES (1, 'CONTADO'), (2, 'CUENTA CORRIENTE')",
                "CREATE TABLE TIPOS_OPERADOR_INYM (TIPO SMALLINT NOT NULL PRIMARY KEY, DESCRIPCION NVARCHAR(100), NUMERO_OPERADOR NVARCHAR(10))"}
                Using cmd As New SqlCommand(sql, cn, trs)
                    cmd.ExecuteNonQuery()
                End Using
            Next
            ' a supplier already on file, which the search must leave out when its name is not typed
            oTABLA_PROVEEDORES.INSERT(trs, 1, "ACOPIO DEL SUR SA", CByte(1), CShort(1), "20222222223", "", "SAN MARTIN", "100", "", "", "POSADAS", "3300", CShort(14), "",
                                      CByte(1), "", "", "", False, "", Nothing)
            trs.Commit()
        End Using
    End Sub

    ''' <summary>Runs <paramref name="accion"/> on the first visible form of type T once it is shown, and closes the message boxes the code shows meanwhile (their captions are kept).</summary>
    Private Shared Function Atender(Of T As Form)(ByVal accion As Action(Of T), ByVal mensajes As List(Of String)) As Timer
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                       If f.Visible AndAlso f.GetType.Name = "MessageBoxForm" Then
                                           mensajes.Add(f.Text)
                                           f.Close()
                                       ElseIf f.Visible AndAlso TypeOf f Is T AndAlso accion IsNot Nothing Then
                                           Dim a = accion
                                           accion = Nothing
                                           a(DirectCast(f, T))
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Return timer
    End Function

    <Fact>
    Public Sub A_supplier_added_on_the_supplier_screen_is_found_by_its_search()
        Dim mensajes As New List(Of String)

        ' Archivos > Compras > Proveedores > Nuevo: the screen suggests the next number and saves the typed supplier
        Dim alta As New frmArchivos_proveedores_grabar
        alta.Show()
        Application.DoEvents()
        Assert.Equal("2", alta.txtNumero.Text)
        alta.txtNombre.Text = "YERBATERA DEL NORTE SRL"
        alta.txtTipo_documento.SelectedValue = CShort(1)
        alta.txtNumero_documento.Text = "20111111112"
        alta.txtCondicion_iva.SelectedValue = CByte(1)
        alta.txtCalle.Text = "RUTA 12"
        alta.txtLocalidad.Text = "OBERA"
        alta.txtCP.Text = "3360"
        alta.txtCodigo_provincia.SelectedValue = CByte(14)
        alta.txtCondicion_venta.SelectedValue = CByte(2)
        Using Atender(Of Form)(Nothing, mensajes)
            alta.cmdGrabar.PerformClick()
        End Using
        Assert.False(alta.CANCELADO, "not saved: " & String.Join(" / ", mensajes))
        alta.Dispose()
        Assert.Equal("YERBATERA DEL NORTE SRL", oTABLA_PROVEEDORES.SELECT_NOMBRE(2))
        Assert.Equal(CShort(14), oTABLA_PROVEEDORES.SELECT_CODIGO_PROVINCIA(2))

        ' the supplier search: typing part of the name leaves only that supplier, and choosing it hands its number back
        Dim filas As Integer = -1
        Using Atender(Of frmBuscar_proveedor)(Sub(f)
                                                  f.txtBuscar.Text = "norte yerba"
                                                  filas = f.dg.Rows.Count
                                                  f.cmdAceptar.PerformClick()
                                              End Sub, mensajes)
            Assert.Equal(2, oBuscar_proveedor.Buscar())
        End Using
        Assert.Equal(1, filas)
        Assert.Equal(2, oBuscar_proveedor.NUMERO)
    End Sub

    <Theory>
    <InlineData("frmArchivos_chacras", "INSERT INTO TABLA_CHACRAS (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 1, 'LOTE 2*3')")>
    <InlineData("frmArchivos_cuentas_tesoreria", "INSERT INTO TABLA_CUENTAS_TESORERIA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO, TIPO_MONEDA) VALUES (@R, 1, 'LOTE 2*3', 1, 1)")>
    <InlineData("frmArchivos_cuadrilleros", "INSERT INTO TABLA_CUADRILLEROS (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 1, 'LOTE 2*3')")>
    <InlineData("frmArchivos_familias", "INSERT INTO TABLA_FAMILIAS_ITEMS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, 1, 'LOTE 2*3')")>
    Public Sub A_search_text_with_an_asterisk_finds_its_row_on_the_screen(pantalla As String, alta As String)
        Using cajero As New PointOfSaleTests.Cajero()
            PointOfSaleTests.Estacion("GTMF", cajero)
            PointOfSaleTests.Ejecutar(alta)
            Using f = DirectCast(Activator.CreateInstance(GetType(GALBERIX.frmArchivos_chacras).Assembly.GetType("GALBERIX." & pantalla)), Form)
                f.Show()
                Application.DoEvents()
                f.Controls.Find("txtBuscar", True).Single().Text = "LOTE 2*3"
                Assert.Equal(1, DirectCast(f.Controls.Find("dg", True).Single(), DataGridView).Rows.Count)
            End Using
        End Using
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub F12_saves_the_final_consumer_price_list_just_ticked()
        Using cajero As New PointOfSaleTests.Cajero()
            PointOfSaleTests.Estacion("GTMF", cajero)
            PointOfSaleTests.Ejecutar("INSERT INTO TABLA_LISTAS_PRECIOS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, 1, 'LISTA 1'), (@R, 2, 'LISTA 2')")
            Using f As New GALBERIX.frmArchivos_cajas_listas_consumidores_finales()
                f.Show()
                Application.DoEvents()
                f.dg.CurrentCell = f.dg.Rows(0).Cells(f.Column2.Index)
                f.dg.BeginEdit(False)
                CType(f.dg.CurrentCell, IDataGridViewEditingCell).EditingCellFormattedValue = True
                f.dg.NotifyCurrentCellDirty(True)
                PointOfSaleTests.Tecla(f, Keys.F12)
            End Using
            Assert.True(oTABLA_LISTAS_PRECIOS_CONSUMIDOR_FINAL.EXISTE(1))
        End Using
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub A_cancelled_supplier_search_returns_zero()
        Using Atender(Of frmBuscar_proveedor)(Sub(f) f.cmdCancelar.PerformClick(), New List(Of String))
            Assert.Equal(0, oBuscar_proveedor.Buscar())
        End Using
    End Sub
End Class
