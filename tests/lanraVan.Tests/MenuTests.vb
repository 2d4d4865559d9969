''' <summary>
''' Checks the main MDI menu through its default instance, after logging in with Ingresar and
''' disposing the login form it returns. Each top menu holds group items, and each group holds
''' option items. The option under Consultas opens a frmConArticulos child whose title carries the
''' time, but only for a user with permission. The window menu arranges and closes the open
''' children. The default instance lives across tests, so child counts are taken relative to what is
''' already open.
''' </summary>
Public Class MenuTests

    Private Shared Function Opciones(ByVal Menu As ToolStripMenuItem) As String()
        ' Turns each group into "Group: option, option", for example "Inventario: Bodegas". Every
        ' drop-down item of the top menu must be a ToolStripMenuItem, or Cast throws.
        Return Menu.DropDownItems.Cast(Of ToolStripMenuItem)().Select(Function(Grupo) Grupo.Text & ": " & String.Join(", ", Grupo.DropDownItems.Cast(Of ToolStripItem)().Select(Function(Opcion) Opcion.Text))).ToArray()
    End Function

    <Fact>
    Public Sub ElMenuTieneLosGruposBajoSusMenusYLasOpcionesDeCadaGrupo()
        Ingresar("ana", "ana123").Dispose()
        Dim Menu = lanraVan.My.Forms.frmMenu
        Assert.Equal({"Inventario: Bodegas"}, Opciones(Menu.CatalogosMenu))
        Assert.Equal({"Articulos: Precios y Existencias"}, Opciones(Menu.ConsultasMenu))
        Assert.Empty(Opciones(Menu.MovimientosMenu))
        Assert.Equal({"Ventas: Ventas del Mes"}, Opciones(Menu.ReportesMenu))
    End Sub

    <Fact>
    Public Sub LaConsultaSeAbreConLaHoraSoloParaQuienTienePermiso()
        Ingresar("ana", "ana123").Dispose()
        Dim Menu = lanraVan.My.Forms.frmMenu
        Dim Consulta = CType(Menu.ConsultasMenu.DropDownItems(0), ToolStripMenuItem).DropDownItems(0)
        Dim Bodegas = CType(Menu.CatalogosMenu.DropDownItems(0), ToolStripMenuItem).DropDownItems(0)
        ' A baseline count is taken because children from earlier tests may still be open.
        Dim Abiertas As Integer = Menu.MdiChildren.Length

        Consulta.PerformClick()
        Assert.Equal(Abiertas + 1, Menu.MdiChildren.Length)
        Dim Hijo = Menu.MdiChildren.Last()
        Assert.IsType(Of lanraVan.frmConArticulos)(Hijo)
        ' The title ends with a time in parentheses: three two-digit parts separated by periods.
        Assert.Matches("^Consulta de Precios y Existencias-\(\d\d\.\d\d\.\d\d\)$", Hijo.Text)
        Hijo.Close()

        Bodegas.PerformClick()
        Ingresar("luis", "luis123").Dispose()
        Consulta.PerformClick()
        ' After logging in as luis, the same option opens nothing, so the count is back at the
        ' baseline.
        Assert.Equal(Abiertas, Menu.MdiChildren.Length)
    End Sub

    <Fact>
    Public Sub VentanasOrdenaListaYCierraLasConsultas()
        ' Two children are needed so that the layout commands give them different positions.
        Dim Primera = AbrirConsulta()
        Dim Segunda = AbrirConsulta()
        Dim Menu = lanraVan.My.Forms.frmMenu

        ' Cascade offsets both coordinates. Tile vertical shares Top, and tile horizontal shares
        ' Left.
        Menu.CascadeToolStripMenuItem.PerformClick()
        Assert.NotEqual(Primera.Left, Segunda.Left)
        Assert.NotEqual(Primera.Top, Segunda.Top)
        Menu.TileVerticalToolStripMenuItem.PerformClick()
        Assert.Equal(Primera.Top, Segunda.Top)
        Assert.NotEqual(Primera.Left, Segunda.Left)
        Menu.TileHorizontalToolStripMenuItem.PerformClick()
        Assert.Equal(Primera.Left, Segunda.Left)
        Assert.NotEqual(Primera.Top, Segunda.Top)

        ' The drop-down is shown first so the window list entries are present. Entries are matched
        ' by the end of their text against each child's title.
        Menu.WindowsMenu.ShowDropDown()
        Assert.Equal(2, Menu.WindowsMenu.DropDownItems.Cast(Of ToolStripItem)().Count(Function(Item) Item.Text.EndsWith(Primera.Text) OrElse Item.Text.EndsWith(Segunda.Text)))
        Menu.WindowsMenu.HideDropDown()

        Menu.CloseAllToolStripMenuItem.PerformClick()
        Assert.Empty(Menu.MdiChildren)
    End Sub

End Class
