''' <summary>
''' Room data on the Geometría tab (Form_DatoLocal). A typed value is taken when the box loses
''' focus, as the user moves on to the next field.
''' </summary>
<Collection("Programa")>
Public Class DatosLocalTests

    ''' <summary>
    ''' Types into a room data box and leaves it for the name box, which raises its Validated.
    ''' </summary>
    Friend Shared Sub Escribir(ByVal Caja As TextBox, ByVal Texto As String)
        ProgramaFixture.Principal.Tab_Local.SelectedIndex = 0
        Caja.Focus()
        Caja.Text = Texto
        MisDatosLocal.Nombre_Local_TextBox.Focus()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub La_profundidad_se_lee_con_coma_o_con_punto_decimal()
        Try
            For Each Texto In {"7,5", "7.5"}
                Escribir(MisDatosLocal.Profundidad_Local_TextBox, "5")
                Dim Vista_Anterior As Bitmap = Local_En_Curso.BitMap_VenaY
                Escribir(MisDatosLocal.Profundidad_Local_TextBox, Texto)
                Assert.Equal(7.5!, Local_En_Curso.Profundidad_Local)
                ' The room views are drawn again for the new depth.
                Assert.NotSame(Vista_Anterior, Local_En_Curso.BitMap_VenaY)
            Next
        Finally
            Escribir(MisDatosLocal.Profundidad_Local_TextBox, "5")
        End Try
    End Sub

    <Fact>
    Public Sub Las_medidas_fuera_de_rango_se_limitan_o_se_rechazan()
        Try
            Escribir(MisDatosLocal.Profundidad_Local_TextBox, "1")
            Assert.Equal(2.5!, Local_En_Curso.Profundidad_Local)
            Escribir(MisDatosLocal.Profundidad_Local_TextBox, "500")
            Assert.Equal(100.0!, Local_En_Curso.Profundidad_Local)
        Finally
            Escribir(MisDatosLocal.Profundidad_Local_TextBox, "5")
        End Try
        ' The occupied zone may not reach above the 3 m room; its top stays as it was.
        Escribir(MisDatosLocal.Altura_Maxima_Zona_Ocupada_TextBox, "4")
        Assert.Equal(1.8!, Local_En_Curso.Altura_Maxima_Zona_Ocupada)
    End Sub

    <Fact>
    Public Sub Las_paredes_3_y_4_exteriores_se_dibujan_en_color_ventana()
        ProgramaFixture.Principal.Tab_Local.SelectedIndex = 0
        MisDatosLocal.Pared3_CheckBox.Checked = True
        MisDatosLocal.Pared4_CheckBox.Checked = True
        Try
            Assert.True(Local_En_Curso.Pared(3) And Local_En_Curso.Pared(4))
            ' In plan, wall 3 (X = depth) is on the right and wall 4 (Y = 0) at the bottom.
            Dim Planta As Bitmap = Local_En_Curso.BitMap_VenaY
            Dim Ventana(1, 1) As Integer
            For x = 0 To Planta.Width - 1
                For y = 0 To Planta.Height - 1
                    If Planta.GetPixel(x, y).ToArgb = Color.DarkBlue.ToArgb Then
                        Ventana(x * 2 \ Planta.Width, y * 2 \ Planta.Height) += 1
                    End If
                Next
            Next
            Assert.Equal(0, Ventana(0, 0))
            Assert.True(Ventana(1, 0) > 0)
            Assert.True(Ventana(0, 1) > 0)
        Finally
            MisDatosLocal.Pared3_CheckBox.Checked = False
            MisDatosLocal.Pared4_CheckBox.Checked = False
        End Try
    End Sub

    <Fact>
    Public Sub Cada_local_conserva_sus_limites_de_sonido_al_cambiar_de_local()
        ProyectoTests.Proyecto_Nuevo()
        Dim Primero = Local_En_Curso
        MiSeleccion.AddLocal_ToolStrip.PerformClick()
        Dim Segundo = Local_En_Curso
        Escribir(MisDatosLocal.Presion_Sonora_Max_TextBox, "50")
        MisDatosLocal.PotenciaSonora_CheckBox.Checked = True
        Escribir(MisDatosLocal.PotenciaSonoraMax_TextBox, "45")

        LocalesTests.Elegir_Local(Primero)
        Assert.Equal({35.0!, 40.0!}, {Primero.Presion_Sonora_Max, Primero.Potencia_Sonora_Max})
        Assert.Equal("35", MisDatosLocal.Presion_Sonora_Max_TextBox.Text)
        Assert.Equal({50.0!, 45.0!}, {Segundo.Presion_Sonora_Max, Segundo.Potencia_Sonora_Max})
        ProyectoTests.Proyecto_Nuevo()
    End Sub

End Class
