Imports System.Reflection
Imports Xunit

' The program's start-up screens: the central menu that frmMenu's InitializeComponent builds from
' its declared controls, the module rule that shows and hides its first-level entries, and a form
' whose designer reads its images from the form's own resources.

Public Class StartupTests

    ' frmMenu's constructor reads the licence and the enabled modules from the database, so the
    ' menu is built on an instance whose constructor is not run: the Form base is set up and the
    ' form's own InitializeComponent is called, as the constructor's first line does.
    Private Shared Function MenuConstruido() As GALBERIX.frmMenu
        Dim menu = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(GALBERIX.frmMenu)), GALBERIX.frmMenu)
        GetType(Form).GetConstructor(Type.EmptyTypes).Invoke(menu, Nothing)
        Ejecutar(menu, "InitializeComponent")
        Return menu
    End Function

    Private Shared Sub Ejecutar(menu As GALBERIX.frmMenu, metodo As String, ParamArray argumentos As Object())
        GetType(GALBERIX.frmMenu).GetMethod(metodo, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(menu, argumentos)
    End Sub

    Private Shared Sub Recorrer(items As ToolStripItemCollection, vistos As HashSet(Of ToolStripItem))
        For Each item As ToolStripItem In items
            Assert.True(vistos.Add(item), item.Name & " aparece dos veces")
            Dim conHijos = TryCast(item, ToolStripMenuItem)
            If conHijos IsNot Nothing Then Recorrer(conHijos.DropDownItems, vistos)
        Next
    End Sub

    <Fact>
    Public Sub InitializeComponent_pone_cada_control_declarado_en_el_menu_o_en_la_barra()
        Using menu = MenuConstruido()
            Dim vistos As New HashSet(Of ToolStripItem)
            Recorrer(menu.MenuPrincipalStrip.Items, vistos)
            Recorrer(menu.ToolStrip1.Items, vistos)

            Dim declarados = GetType(GALBERIX.frmMenu).GetProperties(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).
                Where(Function(p) p.PropertyType Is GetType(ToolStripMenuItem) OrElse p.PropertyType Is GetType(ToolStripSeparator) OrElse p.PropertyType Is GetType(ToolStripButton)).ToList()
            For Each p In declarados
                Dim item = CType(p.GetValue(menu), ToolStripItem)
                Assert.True(item IsNot Nothing AndAlso vistos.Contains(item), p.Name & " no está en el menú ni en la barra")
            Next
            Assert.Equal(245, declarados.Where(Function(p) p.PropertyType Is GetType(ToolStripMenuItem)).Count())

            ' Texts come from the permission options the handlers check.
            Assert.Equal("&Archivos", menu.ArchivosComprasProveedoresToolStripMenuItem.OwnerItem.OwnerItem.Text)
            Assert.Equal("&Proveedores", menu.ArchivosComprasProveedoresToolStripMenuItem.Text)
            Assert.Same(menu.ListadosToolStripMenuItem, menu.ListadosMovimientosIVAF2002ToolStripMenuItem.OwnerItem)
        End Using
    End Sub

    <Fact>
    Public Sub Sin_modulos_opcionales_solo_quedan_ventas_tiqueadora_y_lo_comun()
        Using menu = MenuConstruido()
            ' What the constructor does when no optional module is licensed.
            Ejecutar(menu, "OcultarOpciones")
            Ejecutar(menu, "MostrarModulo", "VENTAS")
            Ejecutar(menu, "MostrarModulo", "TIQUEADORA")

            Assert.True(menu.ToolStripMenuItem6.Available)                        ' Archivos > Ventas
            Assert.True(menu.Movimientos_ventas_facturacion_ToolStripMenuItem.Available)
            Assert.True(menu.CajaConsumidorFinalToolStripMenuItem8.Available)
            Assert.True(menu.ArchivosParametrosGeneralesToolStripMenuItem.Available)
            Assert.True(menu.ArchivosSalirToolStripMenuItem.Available)
            Assert.False(menu.ArchivosComprasToolStripMenuItem1.Available)
            Assert.False(menu.MovimientosStockToolStripMenuItem1.Available)
            Assert.False(menu.MovimientosStockToolStripSeparator.Available)
            Assert.False(menu.ListadosYerbaMateToolStripMenuItem1.Available)
            Assert.False(menu.HerramientasComprasToolStripMenuItem.Available)

            ' A module turned on later shows its entries in every menu.
            Ejecutar(menu, "MostrarModulo", "COMPRAS")
            Assert.True(menu.ArchivosComprasToolStripMenuItem1.Available)
            Assert.True(menu.MovimientosComprasToolStripMenuItem1.Available)
            Assert.True(menu.ListadosComprasToolStripMenuItem.Available)
            Assert.False(menu.ArchivosStockToolStripMenuItem1.Available)
        End Using
    End Sub

    <Fact>
    Public Sub Un_formulario_con_imagenes_en_sus_recursos_se_abre()
        Using listado As New GALBERIX.frmListados_movimientos_tesoreria_cheques_terceros()
            Assert.NotNull(listado.ImpresoraToolStripButton.Image)
            Assert.NotNull(listado.cmdBuscarCuentaTesoreria.BackgroundImage)
        End Using
    End Sub

End Class
