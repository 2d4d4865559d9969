''' <summary>
''' Builds the MDI parent's main menu from a web service at load time and opens child windows from
''' its items. FillMenu first asks the service for level "01" rows and hangs each one as a group
''' under one of four top menus. It then asks again with level "02" for each group under top items
''' tagged "MM", adding leaf items that are wired to CustomClick. CustomClick checks permission
''' before opening a child. The other handlers arrange or close the children, and closing or
''' disposing the form stops the program.
''' </summary>
Public Class frmMenu


    ''' <summary>
    ''' End stops the whole program at once, without raising form closing events.
    ''' </summary>
    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAllToolStripMenuItem.Click
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub

    ''' <summary>
    ''' Disposing this parent also ends the process, so no window outlives it.
    ''' </summary>
    Private Sub frmMenu_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        End
    End Sub

    Private Sub frmMenu_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        FillMenu()
    End Sub

    Private Sub FillMenu()
        Dim objWS As New valleToWR.valleToWS
        Dim drDatos As IDataReader
        Dim mnGrupo As ToolStripMenuItem
        Dim mnSitem As ToolStripMenuItem
        Dim dsMenu As DataSet

        objWS.Url = Funciones.valleToWSUrl
        ' Timeout is in milliseconds, so a stalled call fails after ten seconds and lands in the
        ' Catch.
        objWS.Timeout = 10000

        Try
            dsMenu = objWS.wsGetMenu("01", "", Funciones.wsSecurityID)
            ' Only table "tblWS" is read: column 0 is the code (Name and Tag), column 1 the
            ' caption, column 2 the top menu name.
            drDatos = dsMenu.CreateDataReader(New DataTable() {dsMenu.Tables("tblWS")})

            Do While drDatos.Read()
                mnGrupo = New ToolStripMenuItem With {.Text = drDatos.GetString(1), _
                                                      .Name = drDatos.GetString(0), _
                                                      .Tag = drDatos.GetString(0)}
                ' A row whose third column matches none of the four names is created but never
                ' shown.
                Select Case drDatos.GetString(2)
                    Case "Catalogos"
                        CatalogosMenu.DropDownItems.Add(mnGrupo)
                    Case "Movimientos"
                        MovimientosMenu.DropDownItems.Add(mnGrupo)
                    Case "Consultas"
                        ConsultasMenu.DropDownItems.Add(mnGrupo)
                    Case "Reportes"
                        ReportesMenu.DropDownItems.Add(mnGrupo)
                End Select
            Loop
            drDatos.Close()

            ' Only top items whose Tag is "MM" get leaf items.
            For Each mnGroup As ToolStripMenuItem In Me.MenuStrip.Items
                Select Case mnGroup.Tag
                    Case "MM"
                        For Each mnGroupChield As ToolStripDropDownItem In mnGroup.DropDownItems
                            ' Each group makes its own service call, keyed by its Tag, which is
                            ' the code from column 0 of the first call.
                            dsMenu = objWS.wsGetMenu("02", mnGroupChield.Tag, Funciones.wsSecurityID)
                            drDatos = dsMenu.CreateDataReader(New DataTable() {dsMenu.Tables("tblWS")})
                            Do While drDatos.Read
                                mnSitem = New ToolStripMenuItem With {.Text = drDatos.GetString(1), _
                                                                      .Name = String.Format("{0}-{1}", mnGroupChield.Tag, drDatos.GetString(0)), _
                                                                      .Tag = drDatos.GetString(0)}
                                AddHandler mnSitem.Click, AddressOf CustomClick
                                mnGroupChield.DropDownItems.Add(mnSitem)
                            Loop
                            drDatos.Close()
                        Next
                End Select
            Next

        Catch ex As Exception
            ' On any failure the menu keeps whatever items were added before the error.
            MsgBox(ex.Message)
        End Try
    End Sub

    Sub CustomClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim Param As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        ' Nothing opens unless Permisos approves the item's code for the current user; after that,
        ' only "VO0" opens a window.
        If Permisos(Param.Tag, mUsuario, False, "N") Then
            Dim Hijo As frmConArticulos
            Select Case Param.Tag
                Case "VO0"
                    Hijo = New frmConArticulos With {.MdiParent = Me}
                    Hijo.Show()
                    ' The time suffix tells open copies apart, for example "Title-(14.05.09)".
                    Hijo.Text = String.Format("{0}-({1})", Hijo.Text, Now.ToString("HH.mm.ss"))
            End Select
        End If
    End Sub

End Class
