Module Funciones

    ' The valleToWS address that sign-in takes from iWebParam.GetConUrl; every later call uses it.
    Public valleToWSUrl As String
    ' Set in frmLogIn_Load and passed with every service call.
    Public wsSecurityID As String
    ' The signed-in user.
    Public mUsuario As String

    ''' <summary>
    ''' Asks valleToWS whether the user may use the menu item. An empty first column allows; any
    ''' other text is the service's refusal, shown when Mensaje is True.
    ''' </summary>
    Public Function Permisos(ByVal IdMenu As String, ByVal IdUsuario As String, ByVal Mensaje As Boolean, ByVal Especial As String) As Boolean
        Dim ws As New valleToWR.valleToWS
        Dim dsPermisos As Data.DataSet
        Dim drPermisos As Data.IDataReader
        Dim Respuesta As String

        ws.Url = valleToWSUrl
        ws.Timeout = 10000

        Try
            dsPermisos = ws.wsGetPermisos(wsSecurityID, IdUsuario, IdMenu, Especial)
            drPermisos = dsPermisos.CreateDataReader(dsPermisos.Tables("tblWS"))
            drPermisos.Read()
            Respuesta = drPermisos.GetString(0)
            drPermisos.Close()

            If Respuesta = "" Then
                Return True
            End If
            If Mensaje Then
                MsgBox(Respuesta, MsgBoxStyle.Information, "Error")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return False
    End Function

    ''' <summary>Sizes each display column of the grid's split 0 to its contents.</summary>
    Public Sub tdbgAutosize(ByVal Grid As C1.Win.C1TrueDBGrid.C1TrueDBGrid)
        For Each Columna As C1.Win.C1TrueDBGrid.C1DisplayColumn In Grid.Splits(0).DisplayColumns
            Columna.AutoSize()
        Next
    End Sub

End Module
