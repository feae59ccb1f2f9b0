<Collection("Programa")>
Public Class ImprimirTests

    ''' <summary>
    ''' Runs a click that opens message boxes or dialogs and answers each in turn as the user
    ''' would: with its first button (OK or Yes) where Aceptar holds True for it, else by closing
    ''' it; returns how many were answered.
    ''' </summary>
    Friend Shared Function Responder_Mensajes(ByVal Accion As Action, ByVal ParamArray Aceptar() As Boolean) As Integer
        Dim Respondidos As Integer = 0
        Using Reloj As New Timer With {.Interval = 100}
            AddHandler Reloj.Tick, Sub()
                                       For Each Ventana As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                           If Respondidos < Aceptar.Length AndAlso Aceptar(Respondidos) Then Ventana.AcceptButton.PerformClick() Else Ventana.Close()
                                           Respondidos += 1
                                       Next
                                   End Sub
            Reloj.Start()
            Accion()
        End Using
        Return Respondidos
    End Function

    ''' <summary>
    ''' Types the room name in the Geometría tab and leaves the box, as the user does.
    ''' </summary>
    Private Shared Sub Nombrar_Local(ByVal Nombre As String)
        ProgramaFixture.Principal.Tab_Local.SelectedIndex = 0
        MisDatosLocal.Nombre_Local_TextBox.Text = Nombre
        MisDatosLocal.Nombre_Local_TextBox.Modified = True
        GetType(Control).GetMethod("OnValidated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MisDatosLocal.Nombre_Local_TextBox, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' The text the report viewer opened last shows (parameters and data source rows); the
    ''' viewer is then closed.
    ''' </summary>
    Private Shared Function Vista_Previa() As String
        Application.DoEvents()
        Dim Vista = Application.OpenForms.OfType(Of Imprimir_All)().Last()
        Dim Texto As String = Vista.ReportViewer1.Controls(0).Text
        Vista.Close()
        Return Texto
    End Function

    <Fact>
    Public Sub Las_impresiones_protegidas_quedan_desactivadas()
        ImpulsionTests.Seleccionar_Impulsion(1)
        Dim Ventana = ProgramaFixture.Principal
        Assert.True(Global.e_Flow.My.Settings.Programa_Protegido)

        ' The protection message is shown once per click.
        Assert.Equal(1, Responder_Mensajes(Sub() Ventana.Barra_Imprimir.PerformClick()))

        Assert.False(Ventana.ImpulsiónToolStripMenuItem.Enabled)
        Assert.False(Ventana.RetornoToolStripMenuItem.Enabled)
        Assert.False(Ventana.ProyectoToolStripMenuItem.Enabled)
        Assert.False(Ventana.EspecificacionesToolStripMenuItem.Enabled)
        Assert.True(Ventana.ProyectoCompletoToolStripMenuItem.Enabled)
        Assert.EndsWith("(" & Local_En_Curso.Nombre_Local & ")", Ventana.ImpulsiónToolStripMenuItem.Text)
    End Sub

    <Fact>
    Public Sub Proyecto_completo_muestra_el_local_en_la_vista_previa()
        ImpulsionTests.Seleccionar_Impulsion(1)
        Dim Nombre As String = Local_En_Curso.Nombre_Local
        ' An apostrophe in the name must not break the report's SQL text.
        Nombrar_Local("Salle d'eau")
        ' Nor one in a catalogue text, such as a French model name in the specification.
        Dim Modelo As String = Plantilla_Impulsion.Modelo(ValorIdioma)
        Plantilla_Impulsion.Modelo(ValorIdioma) = "Grille d'air"
        MiImpulsion.ActualizarReferencia_Impulsion()
        Try
            ProgramaFixture.Principal.ProyectoCompletoToolStripMenuItem.PerformClick()
            Application.DoEvents()
            Dim Dialogo = Application.OpenForms.OfType(Of Form_Print)().Last()
            ' Without zones the grid shows the room under its own column title.
            Dim Columna_Local = Dialogo.DataGridView1.Columns(Nombre_Columnas_Proyecto_Imprimir(ValorIdioma, 2))
            Assert.Equal("Salle deau", Dialogo.DataGridView1.Rows(0).Cells(Columna_Local.Index).FormattedValue)
            Dialogo.Button_Imprimir.PerformClick()

            Dim Texto As String = Vista_Previa()
            Assert.Contains("Nombre_Local=Salle deau | Imprimir_Impulsion=True", Texto)
            Assert.Contains("Referencia=" & Local_En_Curso.ReferenciaCompletaImpulsion & " | Especificacion=" & Local_En_Curso.EspecificacionImpulsion, Texto)
            Assert.True(ProgramaFixture.Principal.Enabled)
        Finally
            Nombrar_Local(Nombre)
            Plantilla_Impulsion.Modelo(ValorIdioma) = Modelo
            MiImpulsion.ActualizarReferencia_Impulsion()
        End Try
    End Sub

    <Fact>
    Public Sub El_boton_imprimir_del_proyecto_muestra_el_resumen()
        ImpulsionTests.Seleccionar_Impulsion(2)
        ProgramaFixture.Principal.VerProyectoToolStripMenuItem.PerformClick()
        Application.DoEvents()
        MiProyecto.Button_Imprimir.PerformClick()

        Dim Texto As String = Vista_Previa()
        Assert.Contains("NombreLocal=" & Local_En_Curso.Nombre_Local & " | Modo=" & Impulsion_Texto(ValorIdioma), Texto)
        Assert.Contains("Resumen_Visible: True", Texto)
        MiProyecto.Close()
        Assert.True(ProgramaFixture.Principal.Enabled)
    End Sub

End Class
