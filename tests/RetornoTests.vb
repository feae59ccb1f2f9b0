''' <summary>
''' These tests check return-grille selection on the Retorno tab against the shared running program.
''' Seleccionar_Retorno moves to tab 2, opens the selector, selects the tree node keyed by the
''' product id and accepts. Escribir_Caudal_Impulsion types a supply flow on tab 1 and raises Enter.
''' The flow test puts the supply back to 1000 in Finally so later tests in the collection start
''' from that flow.
''' </summary>
<Collection("Programa")>
Public Class RetornoTests

    ''' <summary>
    ''' Opens the return selector from the Retorno tab as the button does, picks the product node
    ''' and accepts it.
    ''' </summary>
    Friend Shared Sub Seleccionar_Retorno(ByVal Id As Integer)
        ProgramaFixture.Principal.Tab_Local.SelectedIndex = 2
        MiRetorno.SeleccionarDifusor_Button.PerformClick()
        Dim Selector = MiSeleccion_Retorno
        ' Find searches every tree level for nodes whose Name equals the id, and (0) throws when
        ' none matches.
        Selector.Productos_TreeView.SelectedNode = Selector.Productos_TreeView.Nodes.Find(CStr(Id), True)(0)
        Selector.Aceptar_Button.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Types a total supply flow on the Impulsión tab and presses Enter.
    ''' </summary>
    Private Shared Sub Escribir_Caudal_Impulsion(ByVal Caudal As String)
        ProgramaFixture.Principal.Tab_Local.SelectedIndex = 1
        MiImpulsion.Q_Total_TextBox.Text = Caudal
        ' OnKeyPress is protected, so reflection raises it so that the text box's KeyPress
        ' handling runs as if Enter were typed.
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MiImpulsion.Q_Total_TextBox, New Object() {New KeyPressEventArgs(ChrW(Keys.Enter))})
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub Aceptar_una_rejilla_de_retorno_calcula_sus_resultados()
        Seleccionar_Retorno(101)
        Assert.True(Local_En_Curso.Retorno_Activo)
        Assert.Equal(101, Local_En_Curso.Id_Difusor_Retorno)
        Assert.True(ProgramaFixture.Principal.Enabled)
        With Resultados_Retorno
            ' The label shows Ak rounded to 3 decimals, converted with CStr.
            Assert.Equal(CStr(Math.Round(.Ak_Retorno, 3)), MiRetorno.Calc_Ak_Label.Text)
            Assert.True(.Vk_Retorno > 0)
            Assert.True(.dP_Retorno(0) > 0)
            Assert.True(.Lw_dBA_Total_Retorno(0) > 0)
            Assert.True(.Lp_dBA_Retorno(0) > 0)
        End With
        Assert.StartsWith("RRF ", MiRetorno.Referencia_Label.Text)
        Assert.NotEqual("", MiRetorno.Label_ValorLp.Text)
        Assert.NotNull(MiRetorno.Imagen_PictureBox.Image)
    End Sub

    <Fact>
    Public Sub Una_rejilla_sin_altura_se_calcula_y_se_refiere_solo_por_su_lado()
        Seleccionar_Retorno(102)
        Dim Lado As Integer = Parametros_Retorno.Longitud_Nominal_Retorno
        Assert.False(MiRetorno.Panel_Altura.Visible)
        ' With no height of its own, the grille's height equals its side.
        Assert.Equal(Lado, Parametros_Retorno.Altura_Nominal_Retorno)
        ' Ak is the square of 0.0008 times the side. For a side of 500 this gives 0.4² = 0.16,
        ' compared to 6 decimals.
        Assert.Equal((0.0008 * Lado) ^ 2, Resultados_Retorno.Ak_Retorno, 6)
        Assert.Equal("RNA " & Lado, MiRetorno.Referencia_Label.Text)
    End Sub

    <Fact>
    Public Sub El_caudal_de_retorno_sigue_al_de_impulsion_mientras_no_se_escriba()
        ImpulsionTests.Seleccionar_Impulsion(2)
        Seleccionar_Retorno(102)
        Try
            Escribir_Caudal_Impulsion("2000")
            ProgramaFixture.Principal.Tab_Local.SelectedIndex = 2
            ' The return flow was never typed, so it takes the 2000 written on the supply.
            Assert.Equal(2000.0F, Local_En_Curso.Q_Total_Retorno)
            Assert.Equal("2000", MiRetorno.Q_Retorno_TextBox.Text)
        Finally
            Escribir_Caudal_Impulsion("1000")
        End Try
    End Sub

End Class
