''' <summary>
''' Checks the login form: its list of connections, a correct login that hides the form and shows
''' the menu with the connection and user in its status bar, and a wrong password that shows the
''' service's message and leaves the menu hidden. The menu is hidden first so that its visibility
''' reflects only the login under test.
''' </summary>
Public Class SesionTests

    <Fact>
    Public Sub ElIngresoListaLasConexionesConLaPrimeraElegida()
        Using Ingreso = NuevoIngreso()
            Assert.Equal(New Object() {"Principal", "Sucursal"}, Ingreso.cboConexion.Items.Cast(Of Object)().ToArray())
            Assert.Equal(0, Ingreso.cboConexion.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub UnIngresoCorrectoMuestraElMenuYOcultaElIngreso()
        lanraVan.My.Forms.frmMenu.Hide()
        Using Ingreso = Ingresar("ana", "ana123")
            Assert.False(Ingreso.Visible)
            Assert.True(lanraVan.My.Forms.frmMenu.Visible)
            Assert.Equal("Principal", lanraVan.My.Forms.frmMenu.stConexion.Text)
            Assert.Equal("ana", lanraVan.My.Forms.frmMenu.stUsuario.Text)
        End Using
    End Sub

    <Fact>
    Public Sub UnaClaveIncorrectaMuestraElMensajeDelServicioYNingunMenu()
        lanraVan.My.Forms.frmMenu.Hide()
        Dim Ingreso As lanraVan.frmLogIn = Nothing
        ' The login runs inside the lambda so that Mensaje can return the message it shows.
        ' Ingreso is captured there so it can be checked and disposed afterwards.
        Assert.Equal("Usuario o clave incorrectos", Mensaje(Sub() Ingreso = Ingresar("ana", "otra")))
        Assert.True(Ingreso.Visible)
        Assert.False(lanraVan.My.Forms.frmMenu.Visible)
        ' Disposed by hand because no Using block owns this form.
        Ingreso.Dispose()
    End Sub

End Class
