''' <summary>
''' Lets the user search articles and drill down through three linked grids: articles, their
''' presentations, and the stock of one presentation. Each level is filled by a web service call
''' that returns a DataSet read through its "tblWS" table. Enter moves down a level, feeding the id
''' from the current row into the next call, and Escape moves back up. Whenever an upper grid's data
''' or current row changes, the grids below it are emptied. This keeps a lower grid from showing
''' rows that belong to a different selection.
''' </summary>
Public Class frmConArticulos

    Private Sub frmConArticulos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub txtConsulta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConsulta.GotFocus
        ' Selecting all text means a new query typed after returning with Escape replaces the old
        ' one instead of appending to it.
        txtConsulta.SelectAll()

    End Sub

    Private Sub txtConsulta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtConsulta.KeyDown
        If e.KeyCode = Keys.Enter Then
            GetArticulos()
        End If

        If e.KeyCode = Keys.Down Then
            ' The focus only moves into the grid when the last search returned rows.
            If tdbgArticulos.RowCount > 0 Then
                tdbgArticulos.Focus()
            End If
        End If

    End Sub

    Private Sub txtConsulta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConsulta.KeyPress

    End Sub

    Private Sub Consulta_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConsulta.TextChanged


    End Sub

    ''' <summary>
    ''' A new proxy is built on each call, with a timeout of 10000 ms (10 seconds). On any exception
    ''' the message is shown and all three grids keep their previous contents.
    ''' </summary>
    Private Sub GetArticulos()
        Dim DsPaso As DataSet
        Dim ws As New valleToWR.valleToWS

        ws.Url = valleToWSUrl
        ws.Timeout = 10000

        Try

            ' The search text is passed unchanged, so an empty box is still sent as a query.
            DsPaso = ws.wsGetArticulos(wsSecurityID, "31", txtConsulta.Text)

            tdbgArticulos.DataSource = DsPaso
            tdbgArticulos.DataMember = "tblWS"

            tdbgAutosize(tdbgArticulos)

            ' These are cleared only after a successful search, because their rows belonged to the
            ' previous result.
            tdbgPresentaciones.DataSource = Nothing
            tdbgExistencias.DataSource = Nothing

        Catch eX As Exception
            MsgBox(eX.Message)
        End Try

    End Sub

    Private Sub frmConArticulos_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' The minimum size is enforced only when the window is not minimized, so it is not applied
        ' to a minimized window.
        If Me.WindowState <> FormWindowState.Minimized Then
            If Me.Width < 556 Then
                Me.Width = 556
            End If
            If Me.Height < 466 Then
                Me.Height = 466
            End If
        End If
    End Sub

    Private Sub tdbgArticulos_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tdbgArticulos.GotFocus


    End Sub

    Private Sub tdbgArticulos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tdbgArticulos.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The article id is taken as text from column 0 of the current row and is sent without
            ' conversion.
            GetPresentaciones(tdbgArticulos.Columns(0).CellText(tdbgArticulos.Row))
            If tdbgPresentaciones.RowCount > 0 Then
                tdbgPresentaciones.Focus()
            End If

        End If

        If e.KeyCode = Keys.Escape Then
            txtConsulta.Focus()
        End If

    End Sub

    Private Sub tdbgArticulos_RowColChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles tdbgArticulos.RowColChange
        ' Only a change of row clears the lower grids. Moving between columns on the same row
        ' keeps them.
        If e.LastRow <> tdbgArticulos.Row Then
            tdbgPresentaciones.DataSource = Nothing
            tdbgExistencias.DataSource = Nothing
        End If


    End Sub

    Private Sub tdbgArticulos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tdbgArticulos.Click

    End Sub

    Private Sub GetPresentaciones(ByVal IdArticulo As String)
        Dim DsPaso As DataSet
        Dim ws As New valleToWR.valleToWS

        ws.Url = valleToWSUrl
        ws.Timeout = 10000

        Try

            DsPaso = ws.wsGetArticulos(wsSecurityID, "32", IdArticulo)

            tdbgPresentaciones.DataSource = DsPaso
            tdbgPresentaciones.DataMember = "tblWS"

            tdbgAutosize(tdbgPresentaciones)
            ' Autosize runs before column 0 is hidden. That column still holds the id used when
            ' Enter is pressed in this grid.
            tdbgPresentaciones.Splits(0).DisplayColumns(0).Visible = False
            ' Two decimals with thousands separators, so 1234.5 is shown as 1,234.50.
            tdbgPresentaciones.Columns(3).NumberFormat = "#,##0.00"

            tdbgExistencias.DataSource = Nothing

        Catch eX As Exception
            MsgBox(eX.Message)
        End Try

    End Sub

    Private Sub GetExistencias(ByVal IdPresentacion As Long)
        Dim DsPaso As DataSet
        Dim ws As New valleToWR.valleToWS

        ws.Url = valleToWSUrl
        ws.Timeout = 10000

        Try

            DsPaso = ws.wsGetExistencia(wsSecurityID, "01", IdPresentacion)
            With tdbgExistencias
                .DataSource = DsPaso
                .DataMember = "tblWS"

                tdbgAutosize(tdbgExistencias)
                .Splits(0).DisplayColumns(0).Visible = False

                .Columns(5).NumberFormat = "#,##0.00"
                .Columns(6).NumberFormat = "#,##0.00"
                .Columns(7).NumberFormat = "#,##0.00"

                ' The view switches to GroupBy first, then column 1 is added as the grouping
                ' column. Index -1 expands every group, and the group-by area stays hidden so
                ' users cannot change the grouping.
                .DataView = C1.Win.C1TrueDBGrid.DataViewEnum.GroupBy
                .Columns(1).GroupInfo.Interval = C1.Win.C1TrueDBGrid.GroupIntervalEnum.Def
                .Columns(1).GroupInfo.ColumnVisible = True
                .GroupedColumns.Add(tdbgExistencias.Columns(1))
                .ExpandGroupRow(-1, True)
                .GroupByAreaVisible = False

                ' Sum aggregates on columns 5 to 7 give totals for each group of column 1.
                .Columns(5).Aggregate = C1.Win.C1TrueDBGrid.AggregateEnum.Sum
                .Columns(6).Aggregate = C1.Win.C1TrueDBGrid.AggregateEnum.Sum
                .Columns(7).Aggregate = C1.Win.C1TrueDBGrid.AggregateEnum.Sum

            End With

        Catch eX As Exception
            MsgBox(eX.Message)
        End Try

    End Sub

    Private Sub tdbgArticulos_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tdbgArticulos.LostFocus

    End Sub

    Private Sub tdbgPresentaciones_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tdbgPresentaciones.KeyDown
        If e.KeyCode = Keys.Escape Then
            tdbgArticulos.Focus()
        End If

        If e.KeyCode = Keys.Enter AndAlso tdbgPresentaciones.RowCount > 0 Then
            ' The id comes from column 0, which is hidden but still readable through CellText.
            ' CLng expects numeric text there, which a cleared or empty grid does not have.
            GetExistencias(CLng(tdbgPresentaciones.Columns(0).CellText(tdbgPresentaciones.Row)))
            ' The focus moves to the stock grid only when the call returned rows. Otherwise it
            ' stays here.
            If tdbgExistencias.RowCount > 0 Then
                tdbgExistencias.Focus()
            End If
        End If
    End Sub

    Private Sub tdbgExistencias_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tdbgExistencias.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape returns to the presentations grid without clearing it.
            tdbgPresentaciones.Focus()
        End If

    End Sub

    Private Sub tdbgPresentaciones_RowColChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles tdbgPresentaciones.RowColChange
        ' Same rule as the articles grid: only a real row change empties the stock grid.
        If e.LastRow <> tdbgPresentaciones.Row Then
            tdbgExistencias.DataSource = Nothing
        End If

    End Sub

End Class
