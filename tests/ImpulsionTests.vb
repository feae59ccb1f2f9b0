<Collection("Programa")>
Public Class ImpulsionTests

    ''' <summary>
    ''' Opens the supply selector as the button does, picks the product node and accepts it.
    ''' </summary>
    Friend Shared Sub Seleccionar_Impulsion(ByVal Id As Integer)
        ProgramaFixture.Principal.Tab_Local.SelectedIndex = 1
        MiImpulsion.SeleccionarDifusor_Button.PerformClick()
        Dim Selector = MiSeleccion_Difusor
        Selector.Productos_TreeView.SelectedNode = Selector.Productos_TreeView.Nodes.Find(CStr(Id), True)(0)
        Selector.Aceptar_Button.PerformClick()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub Aceptar_un_difusor_calcula_sus_resultados()
        Seleccionar_Impulsion(2)
        Assert.True(Local_En_Curso.Impulsion_Activa)
        Assert.Equal(2, Local_En_Curso.Id_Difusor_Impulsion)
        Assert.True(Resultados_Impulsion.Vk > 0)
        Assert.True(Resultados_Impulsion.dP(0) > 0)
        Assert.True(Resultados_Impulsion.Lw_dBA_Total(0) > 0)
        Assert.True(Resultados_Impulsion.Lp_dBA_Total(0) > 0)
        Assert.NotNull(MiImpulsion.Imagen_PictureBox.Image)
    End Sub

End Class
