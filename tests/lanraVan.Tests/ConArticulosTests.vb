<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class ConArticulosTests

    <Fact>
    Public Sub ElTamanoMinimoSeMantieneSalvoMinimizada()
        Using Consulta As New lanraVan.frmConArticulos
            Consulta.Size = New Size(300, 200)
            Assert.Equal(New Size(556, 466), Consulta.Size)

            Consulta.WindowState = FormWindowState.Minimized
            Consulta.Size = New Size(300, 200)
            Assert.Equal(New Size(300, 200), Consulta.Size)
        End Using
    End Sub

End Class
