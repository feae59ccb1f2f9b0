<Collection("Programa")>
Public Class ExportarTests

    <Fact>
    Public Sub Exportar_chiffrage_escribe_los_articulos_en_el_libro()
        ImpulsionTests.Seleccionar_Impulsion(1)
        ' The article is chosen in the price-list dialog, whose Aceptar stores it on the supply.
        Dim Difusores As New DataTable("Difusor")
        Difusores.Columns.Add("COD_COMP_AF") : Difusores.Columns.Add("COD_AF") : Difusores.Columns.Add("REF_AF")
        Difusores.Rows.Add("AF-1009", "RDD-ESP", "RDD especial")
        Dim Articulos As New Form_SeleccionarProductoOV(New List(Of DataTable) From {Difusores}, True)
        Articulos.Show()
        Articulos.Aceptar_Button.PerformClick()
        ' Reopened under a brand that restores the stored choice, a quantity changed and then
        ' cancelled is dropped.
        Dim Marca As String = Global.e_Flow.My.Settings.Marca
        Global.e_Flow.My.Settings.Marca = "Daldera"
        Dim Otra_Vez As New Form_SeleccionarProductoOV(New List(Of DataTable) From {Difusores}, True)
        Otra_Vez.Show()
        Otra_Vez.Cantidad_NumericUpDown.Value += 1
        Otra_Vez.Cancelar_Button.PerformClick()
        Global.e_Flow.My.Settings.Marca = Marca
        Try
            Dim Antes As DateTime = DateTime.Now.AddSeconds(-1)
            ProgramaFixture.Principal.Export_FG.PerformClick()

            Dim Libro As String = IO.Directory.GetFiles(IO.Path.GetTempPath(), "Book*.csv").OrderBy(Function(f) IO.File.GetLastWriteTime(f)).Last()
            Assert.True(IO.File.GetLastWriteTime(Libro) >= Antes)
            Dim Lineas() As String = IO.File.ReadAllLines(Libro)
            Assert.Equal("Quantité,Référence,Description_1,Description_2", Lineas(0))
            Assert.Equal(Parametros_Impulsion.N_Difusores_Impulsion & ",AF-1009,RDD-ESP,RDD especial", Lineas(1))
        Finally
            ' Defined articles would make the next product change ask before discarding them.
            Parametros_Impulsion.ListaArticulos.Clear()
            Parametros_Impulsion.Articulo_Daldera_Definido = False
        End Try
    End Sub

End Class
