<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives frmConArticulos through one chain of focus: search box, articles grid, presentations
''' grid, then stock grid. Enter moves one level down and Escape moves one level back.
''' </summary>
Public Class ConArticulosTests

    <Fact>
    Public Sub ElTamanoMinimoSeMantieneSalvoMinimizada()
        ' Setting 300x200 on a window that is not minimized is raised to 556x466. Once the window
        ' is minimized, the same size is kept as given.
        Using Consulta As New lanraVan.frmConArticulos
            Consulta.Size = New Size(300, 200)
            Assert.Equal(New Size(556, 466), Consulta.Size)

            Consulta.WindowState = FormWindowState.Minimized
            Consulta.Size = New Size(300, 200)
            Assert.Equal(New Size(300, 200), Consulta.Size)
        End Using
    End Sub

    ''' <summary>
    ''' Joins the CellText of the listed columns for one row with single spaces, so a row can be
    ''' checked as one string. For example, row 1 with columns 0, 2 and 3 gives "102 Garrafa 5 l
    ''' 1,250.50".
    ''' </summary>
    Private Shared Function Fila(ByVal Grid As C1.Win.C1TrueDBGrid.C1TrueDBGrid, ByVal Row As Integer, ParamArray Columnas() As Integer) As String
        Return String.Join(" ", Columnas.Select(Function(Columna) Grid.Columns(Columna).CellText(Row)))
    End Function

    <Fact>
    Public Sub LaBusquedaListaLosArticulosYBajaALaListaSoloSiHayFilas()
        Using Consulta = AbrirConsulta()
            Consulta.txtConsulta.Text = "aceite"
            Tecla(Consulta.txtConsulta, Keys.Enter)
            ' Enter runs the search, and column 0 of the articles grid lists the three matching
            ' codes in order.
            Assert.Equal({"AC01", "AC02", "AC03"}, Enumerable.Range(0, Consulta.tdbgArticulos.RowCount).Select(Function(Row) Fila(Consulta.tdbgArticulos, Row, 0)))
            ' Down moves focus into the grid only when it has rows. With the empty result below,
            ' the search box keeps focus.
            Tecla(Consulta.txtConsulta, Keys.Down)
            Assert.True(Consulta.tdbgArticulos.Focused)

            ' Focus is put back on the search box because the Down above moved it into the grid.
            Consulta.txtConsulta.Focus()
            Consulta.txtConsulta.Text = "nada parecido"
            Tecla(Consulta.txtConsulta, Keys.Enter)
            Assert.Equal(0, Consulta.tdbgArticulos.RowCount)
            Tecla(Consulta.txtConsulta, Keys.Down)
            Assert.True(Consulta.txtConsulta.Focused)
        End Using
    End Sub

    ''' <summary>
    ''' Shared setup for later tests: search for "aceite", go down into the articles grid, then
    ''' press Enter on its current row to fill the presentations grid.
    ''' </summary>
    Private Shared Sub MostrarPresentaciones(ByVal Consulta As lanraVan.frmConArticulos)
        Consulta.txtConsulta.Text = "aceite"
        Tecla(Consulta.txtConsulta, Keys.Enter)
        Tecla(Consulta.txtConsulta, Keys.Down)
        Tecla(Consulta.tdbgArticulos, Keys.Enter)
    End Sub

    <Fact>
    Public Sub EnterEnUnArticuloMuestraSusPresentacionesYEscapeVuelveALaBusqueda()
        Using Consulta = AbrirConsulta()
            MostrarPresentaciones(Consulta)

            Dim Presentaciones = Consulta.tdbgPresentaciones
            Assert.Equal(2, Presentaciones.RowCount)
            Assert.Equal("102 Garrafa 5 l 1,250.50", Fila(Presentaciones, 1, 0, 2, 3))
            ' Column 0 is hidden from display, yet Fila can still read its cell text.
            Assert.False(Presentaciones.Splits(0).DisplayColumns(0).Visible)
            Assert.True(Presentaciones.Focused)

            ' Escape sent to the articles grid hands focus back to the search box.
            Tecla(Consulta.tdbgArticulos, Keys.Escape)
            Assert.True(Consulta.txtConsulta.Focused)
        End Using
    End Sub

    ''' <summary>
    ''' Builds on MostrarPresentaciones. Enter on the current presentation fills the stock grid, so
    ''' the calls must run in this order.
    ''' </summary>
    Private Shared Sub MostrarExistencias(ByVal Consulta As lanraVan.frmConArticulos)
        MostrarPresentaciones(Consulta)
        Tecla(Consulta.tdbgPresentaciones, Keys.Enter)
    End Sub

    <Fact>
    Public Sub EnterEnUnaPresentacionMuestraSusExistenciasYEscapeVuelveAtras()
        Using Consulta = AbrirConsulta()
            MostrarExistencias(Consulta)

            Dim Existencias = Consulta.tdbgExistencias
            ' In each row the last figure is the first minus the second, for example 1,520.00 -
            ' 120.50 = 1,399.50.
            Assert.Equal({"Central 1,520.00 120.50 1,399.50", "Norte 80.00 0.00 80.00"}, Enumerable.Range(0, Existencias.RowCount).Select(Function(Row) Fila(Existencias, Row, 1, 5, 6, 7)))
            Assert.False(Existencias.Splits(0).DisplayColumns(0).Visible)
            Assert.True(Existencias.Focused)

            ' Each Escape steps back exactly one grid level.
            Tecla(Existencias, Keys.Escape)
            Assert.True(Consulta.tdbgPresentaciones.Focused)
            Tecla(Consulta.tdbgPresentaciones, Keys.Escape)
            Assert.True(Consulta.tdbgArticulos.Focused)
        End Using
    End Sub

    <Fact>
    Public Sub OtraFilaLimpiaElDetalleYOtraColumnaNo()
        Using Consulta = AbrirConsulta()
            MostrarExistencias(Consulta)
            Dim Presentaciones = Consulta.tdbgPresentaciones
            ' Moving to another column of the same row keeps the stock rows. Moving to another row
            ' clears them.
            Presentaciones.CurrentCell = Presentaciones.Rows(0).Cells(2)
            Assert.Equal(2, Consulta.tdbgExistencias.RowCount)
            Presentaciones.CurrentCell = Presentaciones.Rows(1).Cells(2)
            Assert.Equal(0, Consulta.tdbgExistencias.RowCount)

            Tecla(Presentaciones, Keys.Enter)
            ' The same rule holds one level up: the same row keeps the presentations, and a new
            ' row empties them.
            Consulta.tdbgArticulos.CurrentCell = Consulta.tdbgArticulos.Rows(0).Cells(1)
            Assert.Equal(2, Presentaciones.RowCount)
            Consulta.tdbgArticulos.CurrentCell = Consulta.tdbgArticulos.Rows(1).Cells(1)
            Assert.Equal(0, Presentaciones.RowCount)
            ' Enter on the emptied presentations grid loads no stock.
            Tecla(Presentaciones, Keys.Enter)
            Assert.Equal(0, Consulta.tdbgExistencias.RowCount)
        End Using
    End Sub

End Class
