''' <summary>
''' Checks the state the shared program starts in: one zone with one room, which is current, the
''' title prefix, and catalogue tables of at least three and two rows.
''' </summary>
<Collection("Programa")>
Public Class InicioTests

    <Fact>
    Public Sub Arranca_con_una_zona_y_un_local()
        Dim Ventana = ProgramaFixture.Principal
        Assert.Equal(1, Proyecto.Lista_Zonas.Count)
        Assert.Equal(1, Proyecto.Lista_Zonas(0).Listado_Locales.Count)
        Assert.StartsWith("e-Flow: ", Ventana.Text)
        Assert.Same(Proyecto.Lista_Zonas(0).Listado_Locales(0), Local_En_Curso)
        ' Cambiar_Marca filled the catalogue from the database.
        Assert.True(MisProductos.Rows.Count >= 3)
        Assert.True(MisProductos_Retorno.Rows.Count >= 2)
    End Sub

End Class
