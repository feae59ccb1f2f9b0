''' <summary>
''' Drives the supply tab through its own controls and checks what the program computes and keeps:
''' results after a product is accepted, a linear diffuser's direction across configurations, the
''' first sound level after a size change, and wall columns when the room gets shorter.
''' Seleccionar_Impulsion is how every test here picks a product, by the tree node named with the
''' product Id, and the other test classes call it too. Each test undoes what it changes, by writing
''' the database row back, resetting a track bar or starting a new project, since all tests in the
''' Programa collection share one running program.
''' </summary>
<Collection("Programa")>
Public Class ImpulsionTests

    ''' <summary>
    ''' Opens the supply selector as the button does, picks the product node and accepts it.
    ''' </summary>
    Friend Shared Sub Seleccionar_Impulsion(ByVal Id As Integer)
        ProgramaFixture.Principal.Tab_Local.SelectedIndex = 1
        MiImpulsion.SeleccionarDifusor_Button.PerformClick()
        Dim Selector = MiSeleccion_Difusor
        ' Find searches the whole tree for nodes whose Name is the Id text, so the node may sit
        ' under a group; an Id with no node gives an empty array and (0) throws.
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

        ' A catalogue row with no accessories (an empty id text) is chosen the same way.
        ' The program's own OleDb command type, over the same connection.
        Dim Comando As Type = dBConnection.GetType().Assembly.GetType("System.Data.OleDb.OleDbCommand")
        ' Opens and closes the connection around each command, so the connection must be closed
        ' when this runs, or Open throws.
        Dim Ejecutar = Sub(SQL As String)
                           dBConnection.Open()
                           Activator.CreateInstance(Comando, SQL, dBConnection).ExecuteNonQuery()
                           dBConnection.Close()
                       End Sub
        Ejecutar("UPDATE Impulsion SET Ids_Acc='' WHERE Id=2")
        Try
            Seleccionar_Impulsion(2)
            Assert.Empty(Plantilla_Impulsion.Lista_Acc)
            Assert.True(Resultados_Impulsion.Vk > 0)
        Finally
            ' Writes back the fixed value '1/3', so the test takes that to be what row 2 held
            ' before.
            Ejecutar("UPDATE Impulsion SET Ids_Acc='1/3' WHERE Id=2")
        End Try
    End Sub

    <Fact>
    Public Sub Un_difusor_lineal_conserva_su_sentido_al_volver_a_la_configuracion_1()
        ImpulsionTests.Seleccionar_Impulsion(3)
        Dim Difusor As Estructure_Difusor = Local_En_Curso.Difusores(0)
        Try
            ' All the slot's ways to one side, then configuration 3 and back to 1.
            MiImpulsion.Columna_ComboBox.SelectedItem = "1"
            MiImpulsion.Fila_ComboBox.SelectedItem = "1"
            MiImpulsion.TrackBar_Direccion.Value = MiImpulsion.TrackBar_Direccion.Maximum
            Assert.Equal(1, Difusor.Direcciones_Activas)
            MiImpulsion.IV_TrackBar.Value = 3
            MiImpulsion.IV_TrackBar.Value = 1
            Assert.Equal(1, Difusor.Direcciones_Activas)
            MiImpulsion.TrackBar_Direccion.Value = 0
            MiImpulsion.IV_TrackBar.Value = 3
            MiImpulsion.IV_TrackBar.Value = 1
            ' The same round trip with the slot turned to the other side must keep that side too,
            ' as -1.
            Assert.Equal(-1, Difusor.Direcciones_Activas)
        Finally
            MiImpulsion.TrackBar_Direccion.Value = 1
        End Try
    End Sub

    <Fact>
    Public Sub El_primer_Lp_de_un_difusor_sale_de_su_propia_posicion()
        ProyectoTests.Proyecto_Nuevo()
        Local_En_Curso.Q_Total = 300
        Seleccionar_Impulsion(1)
        MiImpulsion.Altura_NumericUpDown.Value = 1
        Seleccionar_Impulsion(2)
        Dim Lp As Single = Resultados_Impulsion.Lp_dBA_Total(0)
        ' Another size and back computes it again from the outlets as now placed.
        Dim Tamano As Integer = MiImpulsion.Longitud_Nominal_ComboBox.SelectedIndex
        ' Moves to any other index and back, e.g. index 2 goes to 0 and then to 2 again, so the
        ' size really changes both times.
        MiImpulsion.Longitud_Nominal_ComboBox.SelectedIndex = If(Tamano = 0, 1, 0)
        MiImpulsion.Longitud_Nominal_ComboBox.SelectedIndex = Tamano
        Assert.Equal(Resultados_Impulsion.Lp_dBA_Total(0), Lp)
        ProyectoTests.Proyecto_Nuevo()
    End Sub

    <Fact>
    Public Sub Las_columnas_de_pared_se_conservan_en_un_local_mas_corto()
        ProyectoTests.Proyecto_Nuevo()
        DatosLocalTests.Escribir(MisDatosLocal.Profundidad_Local_TextBox, "16")
        Seleccionar_Impulsion(1)
        MiImpulsion.NColumnas_ComboBox.SelectedItem = 4
        ' Walls 12 m long still take four grilles.
        DatosLocalTests.Escribir(MisDatosLocal.Profundidad_Local_TextBox, "12")
        ProgramaFixture.Principal.Tab_Local.SelectedIndex = 1
        Assert.Equal(4, Parametros_Impulsion.N_ColumnaX)
        ' The combo holds Integer items: a text item "4" would not equal the boxed 4.
        Assert.Equal(4, MiImpulsion.NColumnas_ComboBox.SelectedItem)
        ProyectoTests.Proyecto_Nuevo()
    End Sub

End Class
