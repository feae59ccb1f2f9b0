''' <summary>
''' Drives the zone and room tree of the selector through its tool buttons: add, copy, cut, paste,
''' delete, and zones off and on. It then checks the project lists, the current room and the
''' selected tree node. Each test begins and ends with a new project, so the next test in the shared
''' Programa collection starts from one zone holding one room. Confirmations are answered with their
''' accept button through ImprimirTests.Responder_Mensajes, and Elegir_Local, which switches rooms
''' as the user does, is also used by DatosLocalTests.
''' </summary>
<Collection("Programa")>
Public Class LocalesTests

    <Fact>
    Public Sub Un_local_y_una_zona_se_anaden_copian_y_pegan()
        ProyectoTests.Proyecto_Nuevo()
        Dim Selector = MiSeleccion
        ' The room gets a supply first, so the copy below has results, bitmaps and report files to
        ' duplicate.
        ImpulsionTests.Seleccionar_Impulsion(2)
        Selector.ConZonas_ToolStrip.PerformClick()
        Selector.AddLocal_ToolStrip.PerformClick()
        ' Zone 0 now holds Local_0 and the new Local_1; the added zone 1 is empty.
        Selector.AddZona_ToolStrip.PerformClick()

        ' The first room, with its supply, is copied into the new zone.
        Dim Original = Proyecto.Lista_Zonas(0).Listado_Locales(0)
        Selector.TreeView1.SelectedNode = Selector.Nodo_Local_Id(Original.Id_Local)
        Selector.Copiar_ToolStrip.PerformClick()
        Selector.TreeView1.SelectedNode = Selector.Nodo_Zona_Id(Proyecto.Lista_Zonas(1).Id_Zona)
        ' Pasting onto a zone node puts the room in that zone and makes it the current room.
        Selector.Pegar_ToolStrip.PerformClick()
        Dim Copia = Proyecto.Lista_Zonas(1).Listado_Locales.Single()
        Assert.Same(Copia, Local_En_Curso)
        ' Local_0 is taken, so the copy gets the suffix (1).
        Assert.Equal("Local_0 (1)", Copia.Nombre_Local)
        Assert.Equal("Local_0 (1)", Selector.TreeView1.SelectedNode.Text)
        Assert.NotEqual(Original.Id_Local, Copia.Id_Local)
        Assert.True(Copia.Impulsion_Activa)
        Assert.Equal(Original.Resultados_Impulsion_Local.Vk, Copia.Resultados_Impulsion_Local.Vk)
        Assert.NotSame(Original.Resultados_Impulsion_Local, Copia.Resultados_Impulsion_Local)
        Assert.NotSame(Original.BitMap_VenaY_Report, Copia.BitMap_VenaY_Report)
        ' Backslashes in the stored path are turned into the platform separator before the file is
        ' looked for.
        Assert.True(IO.File.Exists(Copia.Ruta_VenaY_Report.Replace("\", IO.Path.DirectorySeparatorChar)))
        Assert.NotEqual(Original.Ruta_VenaY_Report, Copia.Ruta_VenaY_Report)

        ' The first zone is copied with its two rooms, renamed so no name repeats.
        Selector.TreeView1.SelectedNode = Selector.Nodo_Zona_Id(Proyecto.Lista_Zonas(0).Id_Zona)
        Selector.Copiar_ToolStrip.PerformClick()
        ' With the zone node still selected, the zone copy is added as the new last zone.
        Selector.Pegar_ToolStrip.PerformClick()
        Dim Zona_Copia = Proyecto.Lista_Zonas.Last()
        Assert.Equal(3, Proyecto.Lista_Zonas.Count)
        Assert.Equal("Zona_0 (1)", Zona_Copia.Nombre_Zona)
        ' Local_0 (1) was taken by the room pasted above, so this copy of Local_0 gets (2);
        ' Local_1 has no copy yet and gets (1).
        Assert.Equal({"Local_0 (2)", "Local_1 (1)"}, Zona_Copia.Listado_Locales.Select(Function(L) L.Nombre_Local))
        Assert.Equal(2, Selector.Nodo_Zona_Id(Zona_Copia.Id_Zona).Nodes.Count)
        ' The tool bar stands beside the tree and leaves it the width to show the names.
        Assert.True(Selector.TreeView1.Width > Selector.Herramientas_ToolStrip.Width)

        ProyectoTests.Proyecto_Nuevo()
    End Sub

    <Fact>
    Public Sub Cortar_el_unico_local_no_lo_borra()
        ProyectoTests.Proyecto_Nuevo()
        ' With one room only, cut leaves it in place; the paste below still adds a copy, giving
        ' two rooms.
        MiSeleccion.Cortar_ToolStrip.PerformClick()
        Assert.Equal(1, Proyecto.Lista_Zonas(0).Listado_Locales.Count)
        MiSeleccion.Pegar_ToolStrip.PerformClick()
        Assert.Equal(2, Proyecto.Lista_Zonas(0).Listado_Locales.Count)
        ProyectoTests.Proyecto_Nuevo()
    End Sub

    ''' <summary>
    ''' Picks a room in the selector and validates it, as the user does with "Cambiar local", and
    ''' waits until the panel has closed and drawing is on again.
    ''' </summary>
    Friend Shared Sub Elegir_Local(ByVal Local As Estructura_Local)
        Dim Ventana = ProgramaFixture.Principal
        Ventana.Ver_local_Button.PerformClick()
        MiSeleccion.TreeView1.SelectedNode = MiSeleccion.Nodo_Local_Id(Local.Id_Local)
        Ventana.Ver_local_Button.PerformClick()
        ' Pumps messages so the closing animation can go on until its timer is switched off.
        Do While Ventana.Timer_Animacion.Enabled
            Application.DoEvents()
        Loop
    End Sub

    <Fact>
    Public Sub Cerrar_la_pantalla_del_proyecto_conserva_el_local_en_curso()
        ProyectoTests.Proyecto_Nuevo()
        Dim Ventana = ProgramaFixture.Principal
        Dim Primero = Local_En_Curso
        MiSeleccion.AddLocal_ToolStrip.PerformClick()
        ' The supply goes on the second room, which AddLocal made current.
        ImpulsionTests.Seleccionar_Impulsion(2)
        ' Back to the first room, which has no supply.
        Elegir_Local(Primero)

        Ventana.VerProyectoToolStripMenuItem.PerformClick()
        Application.DoEvents()
        ' Accepting the project screen must leave the first room current, in the project's
        ' selection and in the main window's label.
        MiProyecto.Aceptar_Button.PerformClick()
        Application.DoEvents()
        Assert.Same(Primero, Local_En_Curso)
        Assert.Equal(Primero.Id_Local, Proyecto.Seleccion.Id_Local)
        Assert.Equal(Primero.Nombre_Local, Ventana.Label_Local.Text)
        ProyectoTests.Proyecto_Nuevo()
    End Sub

    <Fact>
    Public Sub Quitar_y_volver_a_poner_las_zonas_conserva_la_seleccion()
        ProyectoTests.Proyecto_Nuevo()
        Dim Selector = MiSeleccion
        Dim Primero = Local_En_Curso
        Selector.ConZonas_ToolStrip.PerformClick()
        Selector.AddLocal_ToolStrip.PerformClick()
        Selector.AddZona_ToolStrip.PerformClick()
        Selector.AddLocal_ToolStrip.PerformClick()
        Selector.AddLocal_ToolStrip.PerformClick()
        Selector.TreeView1.SelectedNode = Selector.Nodo_Local_Id(Primero.Id_Local)

        ' Switching zones off asks for confirmation, answered yes; all rooms then go into one
        ' zone, which stays single when zones are switched back on.
        ImprimirTests.Responder_Mensajes(Sub() Selector.SinZonas_ToolStrip.PerformClick(), True)
        Selector.ConZonas_ToolStrip.PerformClick()
        Assert.Equal(4, Proyecto.Lista_Zonas.Single().Listado_Locales.Count)
        Assert.Same(Primero, Local_En_Curso)
        Assert.False(Proyecto.Seleccion.Zona_Seleccionada)
        Assert.Equal(CStr(Primero.Id_Local), Selector.TreeView1.SelectedNode.Name)
        ProyectoTests.Proyecto_Nuevo()
    End Sub

    <Fact>
    Public Sub Eliminar_el_ultimo_nodo_selecciona_el_anterior()
        ProyectoTests.Proyecto_Nuevo()
        Dim Selector = MiSeleccion
        Dim Primero = Local_En_Curso
        Selector.AddLocal_ToolStrip.PerformClick()
        ' The room added last is the one deleted, after the confirmation; the node before it, the
        ' first room, is selected next.
        ImprimirTests.Responder_Mensajes(Sub() Selector.Borrar_ToolStrip.PerformClick(), True)
        Assert.Same(Primero, Proyecto.Lista_Zonas(0).Listado_Locales.Single())
        Assert.Equal(CStr(Primero.Id_Local), Selector.TreeView1.SelectedNode.Name)

        Selector.ConZonas_ToolStrip.PerformClick()
        Selector.AddZona_ToolStrip.PerformClick()
        ' The zone that holds every room stays, beside the new empty one.
        Dim Nueva As TreeNode = Selector.TreeView1.SelectedNode
        Selector.TreeView1.SelectedNode = Selector.Nodo_Zona_Id(Proyecto.Lista_Zonas(0).Id_Zona)
        ImprimirTests.Responder_Mensajes(Sub() Selector.Borrar_ToolStrip.PerformClick(), True)
        Assert.Equal(2, Proyecto.Lista_Zonas.Count)
        Selector.TreeView1.SelectedNode = Nueva
        ' Deleting the empty zone leaves one zone, which becomes selected in the project and in
        ' the tree.
        ImprimirTests.Responder_Mensajes(Sub() Selector.Borrar_ToolStrip.PerformClick(), True)
        Dim Zona = Proyecto.Lista_Zonas.Single()
        Assert.Equal(Zona.Id_Zona, Proyecto.Seleccion.Id_Zona)
        Assert.Same(Selector.Nodo_Zona_Id(Zona.Id_Zona), Selector.TreeView1.SelectedNode)
        ProyectoTests.Proyecto_Nuevo()
    End Sub

End Class
