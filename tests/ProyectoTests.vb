<Collection("Programa")>
Public Class ProyectoTests

    ''' <summary>
    ''' Leaves the program with a new, unsaved project, as the New button does, so a test starts
    ''' and ends with one zone holding one room.
    ''' </summary>
    Friend Shared Sub Proyecto_Nuevo()
        If Proyecto.Proyecto_Guardado Then Stream_Proyecto.Close()
        Abrir_Proyecto("")
    End Sub

    ''' <summary>
    ''' Accepts a file dialog as the user does: the chosen path goes into FileName and the dialog
    ''' raises FileOk, which runs the program's own handler.
    ''' </summary>
    Private Shared Sub Aceptar_Dialogo(ByVal Dialogo As FileDialog, ByVal Ruta As String)
        Dialogo.FileName = Ruta
        GetType(FileDialog).GetMethod("OnFileOk", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Dialogo, {New ComponentModel.CancelEventArgs()})
        Application.DoEvents()
    End Sub

    Private Shared Function Ruta_Nueva() As String
        Dim Carpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), "eFlow_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Carpeta)
        Return IO.Path.Combine(Carpeta, "Obra.AF")
    End Function

    <Fact>
    Public Sub Guardar_como_nuevo_y_abrir_devuelven_el_proyecto()
        Dim Ventana = ProgramaFixture.Principal
        Dim Ruta As String = Ruta_Nueva()
        Dim Temporal As String = IO.Path.Combine(Application.StartupPath, "Fotos", "general", "temporal")
        Proyecto_Nuevo()
        MiSeleccion.AddLocal_ToolStrip.PerformClick()
        ImpulsionTests.Seleccionar_Impulsion(2)
        Dim Nombres = Proyecto.Lista_Zonas(0).Listado_Locales.Select(Function(L) L.Nombre_Local).ToList()
        Dim Vk As Single = Resultados_Impulsion.Vk
        Dim dP As Single = Resultados_Impulsion.dP(0)
        Dim Lw As Single = Resultados_Impulsion.Lw_dBA_Total(0)

        Aceptar_Dialogo(Ventana.Guardar_Dialog, Ruta)
        Assert.Equal(IO.Path.GetDirectoryName(Ruta), Proyecto.Directorio_Trabajo)
        Assert.Equal("Obra", Proyecto.Nombre_Guardado)
        Assert.False(Detectar_Cambio())

        ' New closes the saved file, empties the temporary folder and starts one zone with one room.
        IO.File.WriteAllText(IO.Path.Combine(Temporal, "resto.bmp"), "")
        Ventana.ToolStripButton2.PerformClick()
        Assert.False(IO.File.Exists(IO.Path.Combine(Temporal, "resto.bmp")))
        Assert.Equal(1, Proyecto.Lista_Zonas.Count)
        Assert.Equal(1, Proyecto.Lista_Zonas(0).Listado_Locales.Count)
        Assert.False(Local_En_Curso.Impulsion_Activa)

        ' Open gives back the rooms, the selected room with its supply, and the report bitmaps.
        Aceptar_Dialogo(Ventana.Abrir_Dialog, Ruta)
        Assert.Equal(Nombres, Proyecto.Lista_Zonas(0).Listado_Locales.Select(Function(L) L.Nombre_Local).ToList())
        Assert.Equal(Nombres(1), Local_En_Curso.Nombre_Local)
        Assert.Equal(Nombres(1), Ventana.Label_Local.Text)
        Assert.Equal(2, Local_En_Curso.Id_Difusor_Impulsion)
        Assert.Equal(Vk, Resultados_Impulsion.Vk)
        Assert.Equal(dP, Resultados_Impulsion.dP(0))
        Assert.Equal(Lw, Resultados_Impulsion.Lw_dBA_Total(0))
        For Each L In Proyecto.Lista_Zonas(0).Listado_Locales
            Assert.True(IO.File.Exists(L.Ruta_VenaY_Report.Replace("\", IO.Path.DirectorySeparatorChar)))
        Next

        Proyecto_Nuevo()
    End Sub

    <Fact>
    Public Sub Guardar_escribe_los_cambios_en_el_mismo_archivo()
        Dim Ventana = ProgramaFixture.Principal
        Dim Ruta As String = Ruta_Nueva()
        Proyecto_Nuevo()
        Aceptar_Dialogo(Ventana.Guardar_Dialog, Ruta)
        Assert.True(Proyecto.Proyecto_Guardado)

        Local_En_Curso.Nombre_Local = "Sala"
        Assert.True(Detectar_Cambio())
        Ventana.ToolStripButton3.PerformClick()
        Assert.False(Detectar_Cambio())

        Ventana.ToolStripButton2.PerformClick()
        Aceptar_Dialogo(Ventana.Abrir_Dialog, Ruta)
        Assert.Equal("Sala", Local_En_Curso.Nombre_Local)

        Proyecto_Nuevo()
    End Sub

    <Fact>
    Public Sub Abrir_con_el_nombre_del_local_enfocado_no_lo_cambia()
        Dim Ventana = ProgramaFixture.Principal
        Dim Ruta As String = Ruta_Nueva()
        Proyecto_Nuevo()
        MiSeleccion.AddLocal_ToolStrip.PerformClick()
        ' The new room is saved with its Impulsión tab shown, so opening it changes the tab.
        ImpulsionTests.Seleccionar_Impulsion(2)
        Dim Nombres = Proyecto.Lista_Zonas(0).Listado_Locales.Select(Function(L) L.Nombre_Local).ToList()
        Aceptar_Dialogo(Ventana.Guardar_Dialog, Ruta)

        ' Right after New nothing has changed, though the name box loses focus.
        Ventana.ToolStripButton2.PerformClick()
        Ventana.Tab_Local.SelectedIndex = 0
        MisDatosLocal.Nombre_Local_TextBox.Focus()
        Application.DoEvents()
        MisDatosLocal.Altura_Local_TextBox.Focus()
        Application.DoEvents()
        Assert.False(Detectar_Cambio())

        ' The command-line open, as Principal_Load makes it, while the name box has the focus.
        MisDatosLocal.Nombre_Local_TextBox.Focus()
        Application.DoEvents()
        Abrir_Proyecto(Ruta)
        Assert.Equal(Nombres, Proyecto.Lista_Zonas(0).Listado_Locales.Select(Function(L) L.Nombre_Local).ToList())
        Assert.Equal(Nombres(1), Ventana.Label_Local.Text)
        Assert.Equal(1, Ventana.Tab_Local.SelectedIndex)
        Assert.NotNull(MiSeleccion.Nodo_Local_Id(Local_En_Curso.Id_Local))
        Ventana.Tab_Local.SelectedIndex = 0
        Assert.Equal(Nombres(1), MisDatosLocal.Nombre_Local_TextBox.Text)

        Proyecto_Nuevo()
    End Sub

    <Fact>
    Public Sub Cancelar_el_guardar_como_tras_si_deja_el_proyecto_abierto()
        Proyecto_Nuevo()
        Local_En_Curso.Nombre_Local = "Sala"
        Dim Actual = Proyecto
        ' Yes to saving the changes, then Cancel in Save As.
        Assert.Equal(2, ImprimirTests.Responder_Mensajes(Sub() ProgramaFixture.Principal.ToolStripButton2.PerformClick(), True))
        Assert.Same(Actual, Proyecto)
        Assert.Equal("Sala", Local_En_Curso.Nombre_Local)
        Proyecto_Nuevo()
    End Sub

End Class
