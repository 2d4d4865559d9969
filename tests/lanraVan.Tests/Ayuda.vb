' Test helpers: the service stand-in started once on this machine, a sign-in through frmLogIn as
' the program does it, and the text of a message box the program opens.
Module Ayuda

    Private ServicioIniciado As Boolean

    ''' <summary>Shows a new sign-in window; the service stand-in is started the first time.</summary>
    Function NuevoIngreso() As lanraVan.frmLogIn
        If Not ServicioIniciado Then
            WebServices.Servicio.Iniciar("http://localhost:8089/")
            ServicioIniciado = True
        End If
        NuevoIngreso = New lanraVan.frmLogIn
        NuevoIngreso.Show()
    End Function

    ''' <summary>Signs in through a new frmLogIn.</summary>
    Function Ingresar(ByVal Usuario As String, ByVal Clave As String) As lanraVan.frmLogIn
        Dim Ingreso As lanraVan.frmLogIn = NuevoIngreso()
        Ingreso.IdUsuario.Text = Usuario
        Ingreso.Clave.Text = Clave
        Ingreso.btLogIn.PerformClick()
        Application.DoEvents()
        Return Ingreso
    End Function

    ''' <summary>Opens a query window from the menu item VO0, signed in as a user granted it.</summary>
    Function AbrirConsulta() As lanraVan.frmConArticulos
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
        Ingresar("ana", "ana123").Dispose()
        Dim Menu = lanraVan.My.Forms.frmMenu
        CType(Menu.ConsultasMenu.DropDownItems(0), ToolStripMenuItem).DropDownItems(0).PerformClick()
        Application.DoEvents()
        Return CType(Menu.MdiChildren.Last(), lanraVan.frmConArticulos)
    End Function

    ''' <summary>A key pressed in the control, as its KeyDown handlers get it.</summary>
    Sub Tecla(ByVal Control As Control, ByVal Key As Keys)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Control, {New KeyEventArgs(Key)})
        Application.DoEvents()
    End Sub

    ''' <summary>Runs Accion and returns the text of the message box it opens, which is closed.</summary>
    Function Mensaje(ByVal Accion As Action) As String
        Dim Texto As String = Nothing
        Using Reloj As New Timer With {.Interval = 100}
            AddHandler Reloj.Tick, Sub()
                                       For Each Caja As Form In Application.OpenForms
                                           If Caja.GetType().Name = "MessageBoxForm" Then
                                               Texto = CStr(Caja.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Caja))
                                               Caja.Close()
                                               Exit For
                                           End If
                                       Next
                                   End Sub
            Reloj.Start()
            Accion()
        End Using
        Return Texto
    End Function

End Module
