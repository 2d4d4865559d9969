''' <summary>
''' Login form that picks a connection, checks the user's credentials against a web service, and
''' opens the main menu on success. Load fills the connection list from iWebParam and sets
''' wsSecurityID. The login click first looks up the service URL for the chosen connection and
''' points the valleToWS client at it. It then sends the user id, password and security ID. An empty
''' first column in the reply means success: the user is stored in mUsuario and frmMenu is shown.
''' </summary>
Public Class frmLogIn

    Private Sub frmLogIn_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

    End Sub

    Private Sub btLogIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLogIn.Click
        Dim valleToCls As New valleToWR.valleToWS
        Dim iWebParam As New iWebParam.iWebParam

        iWebParam.Timeout = 10000
        Dim dsUrlws As Data.DataSet

        Dim drUrlws As Data.IDataReader


        Try

            ' If the URL lookup fails, the handler exits here, so no login call is made.
            dsUrlws = iWebParam.GetConUrl(cboConexion.Text)
            drUrlws = dsUrlws.CreateDataReader(dsUrlws.Tables("tblWS"))
            ' Only the first column of the first row is read; a reply with no rows makes GetString
            ' throw, and the Catch reports it.
            drUrlws.Read()
            valleToWSUrl = drUrlws.GetString(0)
            drUrlws.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        Try

            valleToCls.Url = valleToWSUrl
            valleToCls.Timeout = 10000
            Dim dsUsuario As Data.DataSet
            Dim drUsuario As Data.IDataReader


            dsUsuario = valleToCls.wsGetUsuarios(IdUsuario.Text, Clave.Text, wsSecurityID)
            drUsuario = dsUsuario.CreateDataReader(dsUsuario.Tables("tblWS"))

            drUsuario.Read()
            ' The reply's first column holds an error text; an empty string is the only success
            ' case.
            If drUsuario.GetString(0) <> "" Then
                MsgBox(drUsuario.GetString(0), MsgBoxStyle.Information, "Error")
                Exit Sub
            End If

            mUsuario = IdUsuario.Text

            frmMenu.Show()
            frmMenu.stConexion.Text = cboConexion.Text
            frmMenu.stUsuario.Text = mUsuario

            ' The form is hidden, not closed, so it stays loaded behind the menu.
            Me.Hide()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub frmLogIn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus forward in tab order, wrapping at the end; Escape moves it
            ' backward.
            SelectNextControl(ActiveControl, True, True, True, True)
        End If
        If e.KeyCode = Keys.Escape Then
            SelectNextControl(ActiveControl, False, True, True, True)
        End If
    End Sub

    Private Sub frmLogIn_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ws As New iWebParam.iWebParam
        Dim dsConex As Data.DataSet
        Dim drConex As Data.DataTableReader
        ' wsSecurityID is set here, so Load must run before any login attempt sends it.
        wsSecurityID = "YOUR_SECURITY_ID"
        ws.Timeout = 10000
        Try
            dsConex = ws.GetConexiones
            drConex = dsConex.CreateDataReader(dsConex.Tables("tblWS"))

            cboConexion.Items.Clear()
            If drConex.HasRows Then
                While drConex.Read
                    cboConexion.Items.Add(drConex.GetString(0))
                End While
            End If
            drConex.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Setting SelectedIndex to 0 on an empty list would throw, hence the count check.
        If cboConexion.Items.Count > 0 Then
            cboConexion.SelectedIndex = 0
        End If
    End Sub


    ''' <summary>
    ''' Selecting all text on focus lets typing replace the previous entry.
    ''' </summary>
    Private Sub IdUsuario_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IdUsuario.GotFocus
        IdUsuario.SelectAll()
    End Sub


    Private Sub Clave_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Clave.GotFocus
        Clave.SelectAll()
    End Sub
End Class
