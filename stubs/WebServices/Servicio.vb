' Stand-in for the two SOAP web services the program calls, iWebParam and valleToWS, whose
' servers can't be had here. It answers SOAP 1.1 document/literal requests as the proxies in
' src/valleToWR send them, with a DataSet whose table tblWS is computed from Datos.xml beside it.
' Only the operations the program calls are served. Run: mono WebServices.exe [prefix], the
' prefix being http://localhost:8089/ unless given.
Public Module Servicio

    Private Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Private Const ServicioNs As String = "http://tempuri.org/"
    Private Datos As DataSet

    Sub Main(ByVal args() As String)
        Iniciar(If(args.Length > 0, args(0), "http://localhost:8089/")).Join()
    End Sub

    ''' <summary>
    ''' Loads Datos.xml, starts listening at Prefijo and answers the requests, one at a time, on a
    ''' background thread, which it returns.
    ''' </summary>
    Public Function Iniciar(ByVal Prefijo As String) As Threading.Thread
        Datos = New DataSet
        Datos.ReadXml(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Datos.xml"))
        Dim Oyente As New HttpListener
        Oyente.Prefixes.Add(Prefijo)
        Oyente.Start()
        Console.WriteLine("Escuchando en " & Prefijo)

        Dim Hilo As New Threading.Thread(Sub()
                                             Do
                                                 Atender(Oyente.GetContext())
                                             Loop
                                         End Sub)
        Hilo.IsBackground = True
        Hilo.Start()
        Return Hilo
    End Function

    Private Sub Atender(ByVal Contexto As HttpListenerContext)
        Dim Salida As New MemoryStream
        Dim Xml As XmlWriter = XmlWriter.Create(Salida, New XmlWriterSettings With {.Encoding = New Text.UTF8Encoding(False)})
        Xml.WriteStartElement("soap", "Envelope", SoapNs)
        Xml.WriteStartElement("soap", "Body", SoapNs)
        Try
            Dim Pedido As New XmlDocument
            Pedido.Load(Contexto.Request.InputStream)
            Dim Operacion As XmlElement = Pedido.GetElementsByTagName("Body", SoapNs)(0).ChildNodes.OfType(Of XmlElement)().First()
            Dim Conjunto As New DataSet
            Conjunto.Tables.Add(Responder(Operacion))

            Xml.WriteStartElement(Operacion.LocalName & "Response", ServicioNs)
            Xml.WriteStartElement(Operacion.LocalName & "Result", ServicioNs)
            Conjunto.WriteXmlSchema(Xml)
            Conjunto.WriteXml(Xml, XmlWriteMode.DiffGram)
        Catch ex As Exception
            ' The proxy throws a fault's faultstring as the exception message.
            Contexto.Response.StatusCode = 500
            Xml.WriteStartElement("soap", "Fault", SoapNs)
            Xml.WriteElementString("faultcode", "soap:Server")
            Xml.WriteElementString("faultstring", ex.Message)
        End Try
        Xml.WriteEndDocument()
        Xml.Flush()

        Contexto.Response.ContentType = "text/xml; charset=utf-8"
        Contexto.Response.ContentLength64 = Salida.Length
        Contexto.Response.OutputStream.Write(Salida.ToArray(), 0, CInt(Salida.Length))
        Contexto.Response.Close()
    End Sub

    Private Function Filas(ByVal Tabla As String) As IEnumerable(Of DataRow)
        Return Datos.Tables(Tabla).Rows.Cast(Of DataRow)()
    End Function

    ''' <summary>One row whose column 0 is "" when Permitido, else the message for the user.</summary>
    Private Sub Aviso(ByVal Tabla As DataTable, ByVal Permitido As Boolean, ByVal Mensaje As String)
        Tabla.Columns.Add("Mensaje")
        Tabla.Rows.Add(If(Permitido, "", Mensaje))
    End Sub

    ''' <summary>The table tblWS that answers the operation, its parameters the child elements.</summary>
    Private Function Responder(ByVal Operacion As XmlElement) As DataTable
        Dim Parametro = Function(Nombre As String) If(Operacion(Nombre, ServicioNs)?.InnerText, "")
        Dim Tabla As New DataTable("tblWS")

        If Operacion.LocalName.StartsWith("ws") AndAlso Parametro("SecurityID") <> CStr(Filas("Seguridad").First()("SecurityID")) Then
            Throw New ApplicationException("SecurityID no valido")
        End If

        Select Case Operacion.LocalName & "/" & Parametro("Opcion")
            Case "GetConexiones/"
                Tabla.Columns.Add("Nombre")
                For Each Fila As DataRow In Filas("Conexion")
                    Tabla.Rows.Add(Fila("Nombre"))
                Next

            Case "GetConUrl/"
                Tabla.Columns.Add("Url")
                For Each Fila As DataRow In Filas("Conexion").Where(Function(f) CStr(f("Nombre")) = Parametro("IdConexion"))
                    Tabla.Rows.Add(Fila("Url"))
                Next

            Case "wsGetUsuarios/"
                Aviso(Tabla, Filas("Usuario").Any(Function(f) CStr(f("IdUsuario")) = Parametro("IdUsuario") AndAlso CStr(f("Clave")) = Parametro("Clave")), "Usuario o clave incorrectos")

            Case "wsGetMenu/01"
                Tabla.Columns.Add("IdGrupo")
                Tabla.Columns.Add("Nombre")
                Tabla.Columns.Add("Menu")
                For Each Fila As DataRow In Filas("Grupo")
                    Tabla.Rows.Add(Fila("IdGrupo"), Fila("Nombre"), Fila("Menu"))
                Next

            Case "wsGetMenu/02"
                Tabla.Columns.Add("IdOpcion")
                Tabla.Columns.Add("Nombre")
                For Each Fila As DataRow In Filas("Opcion").Where(Function(f) CStr(f("IdGrupo")) = Parametro("IdPadre"))
                    Tabla.Rows.Add(Fila("IdOpcion"), Fila("Nombre"))
                Next

            Case "wsGetPermisos/"
                Aviso(Tabla, Filas("Permiso").Any(Function(f) CStr(f("IdUsuario")) = Parametro("IdUsuario") AndAlso CStr(f("IdOpcion")) = Parametro("IdMenu")), "El usuario no tiene acceso a esta opcion")

            Case "wsGetArticulos/31"
                Tabla.Columns.Add("IdArticulo")
                Tabla.Columns.Add("Descripcion")
                Tabla.Columns.Add("Marca")
                For Each Fila As DataRow In Filas("Articulo").Where(Function(f) CStr(f("IdArticulo")).IndexOf(Parametro("Consulta"), StringComparison.OrdinalIgnoreCase) >= 0 OrElse
                                                                                CStr(f("Descripcion")).IndexOf(Parametro("Consulta"), StringComparison.OrdinalIgnoreCase) >= 0)
                    Tabla.Rows.Add(Fila("IdArticulo"), Fila("Descripcion"), Fila("Marca"))
                Next

            Case "wsGetArticulos/32"
                Tabla.Columns.Add("IdPresentacion", GetType(Long))
                Tabla.Columns.Add("IdArticulo")
                Tabla.Columns.Add("Presentacion")
                Tabla.Columns.Add("Precio", GetType(Decimal))
                For Each Fila As DataRow In Filas("Presentacion").Where(Function(f) CStr(f("IdArticulo")) = Parametro("Consulta"))
                    Tabla.Rows.Add(XmlConvert.ToInt64(CStr(Fila("IdPresentacion"))), Fila("IdArticulo"), Fila("Descripcion"), XmlConvert.ToDecimal(CStr(Fila("Precio"))))
                Next

            Case "wsGetExistencia/01"
                Tabla.Columns.Add("IdPresentacion", GetType(Long))
                Tabla.Columns.Add("Bodega")
                Tabla.Columns.Add("IdArticulo")
                Tabla.Columns.Add("Articulo")
                Tabla.Columns.Add("Presentacion")
                Tabla.Columns.Add("Existencia", GetType(Decimal))
                Tabla.Columns.Add("Reservado", GetType(Decimal))
                Tabla.Columns.Add("Disponible", GetType(Decimal))
                For Each Presentacion As DataRow In Filas("Presentacion").Where(Function(f) CStr(f("IdPresentacion")) = Parametro("IdPresentacion"))
                    Dim Articulo As DataRow = Filas("Articulo").First(Function(f) CStr(f("IdArticulo")) = CStr(Presentacion("IdArticulo")))
                    For Each Fila As DataRow In Filas("Existencia").Where(Function(f) CStr(f("IdPresentacion")) = Parametro("IdPresentacion"))
                        Dim Existencia As Decimal = XmlConvert.ToDecimal(CStr(Fila("Cantidad")))
                        Dim Reservado As Decimal = XmlConvert.ToDecimal(CStr(Fila("Reservado")))
                        Tabla.Rows.Add(XmlConvert.ToInt64(Parametro("IdPresentacion")), Fila("Bodega"), Articulo("IdArticulo"), Articulo("Descripcion"),
                                       Presentacion("Descripcion"), Existencia, Reservado, Existencia - Reservado)
                    Next
                Next

            Case Else
                Throw New ApplicationException("Operacion u opcion desconocida: " & Operacion.LocalName & " " & Parametro("Opcion"))
        End Select
        Return Tabla
    End Function

End Module
