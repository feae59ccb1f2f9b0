''' <summary>
''' These tests check the settings window's language choice through the program's real main window.
''' Elegir_Idioma clicks the toolbar button, takes the newest Parametros form, checks the chosen
''' radio button and accepts. Each test switches back to Spanish in Finally, so later tests sharing
''' the "Programa" collection start from setting value 0.
''' </summary>
<Collection("Programa")>
Public Class ParametrosTests

    ''' <summary>
    ''' Opens the settings window from the toolbar, checks the language button and accepts.
    ''' </summary>
    Private Shared Sub Elegir_Idioma(ByVal Boton As Func(Of Parametros, RadioButton))
        ProgramaFixture.Principal.Parametros_ToolStripButton.PerformClick()
        ' Last() takes the newest Parametros form and throws if the click opened none.
        Dim Ventana As Parametros = Application.OpenForms.OfType(Of Parametros)().Last()
        Boton(Ventana).Checked = True
        Ventana.Aceptar_Button.PerformClick()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub Cambiar_el_idioma_traduce_la_ventana_y_se_guarda()
        Try
            Elegir_Idioma(Function(p) p.English_RadioButton)
            ' English is stored as 2; Spanish, restored below, as 0.
            Assert.Equal(2, Global.e_Flow.My.MySettings.Default.ValorIdiomaSetting)
            Assert.Equal("Settings", ProgramaFixture.Principal.Parametros_ToolStripButton.Text.Trim())
            Assert.True(ProgramaFixture.Principal.Enabled)
        Finally
            Elegir_Idioma(Function(p) p.Espanol_RadioButton)
        End Try
        Assert.Equal(0, Global.e_Flow.My.MySettings.Default.ValorIdiomaSetting)
    End Sub

    <Fact>
    Public Sub Las_opciones_aceptadas_se_leen_de_nuevo_tras_guardarlas()
        Try
            Elegir_Idioma(Function(p) p.English_RadioButton)
            ' Save followed by Reload proves the value survives the settings file, not only
            ' memory.
            Global.e_Flow.My.MySettings.Default.Save()
            Global.e_Flow.My.MySettings.Default.Reload()
            Assert.Equal(2, Global.e_Flow.My.MySettings.Default.ValorIdiomaSetting)
        Finally
            Elegir_Idioma(Function(p) p.Espanol_RadioButton)
            Global.e_Flow.My.MySettings.Default.Save()
        End Try
    End Sub

End Class
