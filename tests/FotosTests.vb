<Collection("Programa")>
Public Class FotosTests

    ''' <summary>
    ''' Raises MouseEnter on a thumbnail, as the pointer does when it moves over it.
    ''' </summary>
    Private Shared Sub Pasar_Sobre(ByVal Miniatura As Control)
        GetType(Control).GetMethod("OnMouseEnter", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Miniatura, New Object() {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub Los_selectores_y_las_pestanas_muestran_las_fotos_y_sus_miniaturas()
        ' Supply: photo in the selector, then photos and plan as thumbnails on the tab.
        ProgramaFixture.Principal.Tab_Local.SelectedIndex = 1
        MiImpulsion.SeleccionarDifusor_Button.PerformClick()
        Dim Selector = MiSeleccion_Difusor
        Selector.Productos_TreeView.SelectedNode = Selector.Productos_TreeView.Nodes.Find("1", True)(0)
        Assert.NotNull(Selector.PictureBox1.Image)
        Selector.Aceptar_Button.PerformClick()
        Application.DoEvents()
        Assert.Equal(3, MiImpulsion.Thumbnails_FlowLayoutPanel.Controls.Count)
        Dim Foto = MiImpulsion.Imagen_PictureBox.Image
        Pasar_Sobre(MiImpulsion.Thumbnails_FlowLayoutPanel.Controls(2))
        Assert.NotSame(Foto, MiImpulsion.Imagen_PictureBox.Image)

        ' Return: the same through its own selector and tab.
        ProgramaFixture.Principal.Tab_Local.SelectedIndex = 2
        MiRetorno.SeleccionarDifusor_Button.PerformClick()
        Dim Selector_Retorno = MiSeleccion_Retorno
        Selector_Retorno.Productos_TreeView.SelectedNode = Selector_Retorno.Productos_TreeView.Nodes.Find("101", True)(0)
        Assert.NotNull(Selector_Retorno.PictureBox1.Image)
        Selector_Retorno.Aceptar_Button.PerformClick()
        Application.DoEvents()
        Assert.Equal(2, MiRetorno.Thumbnails_FlowLayoutPanel.Controls.Count)
        Foto = MiRetorno.Imagen_PictureBox.Image
        Pasar_Sobre(MiRetorno.Thumbnails_FlowLayoutPanel.Controls(1))
        Assert.NotSame(Foto, MiRetorno.Imagen_PictureBox.Image)
    End Sub

End Class
