''' <summary>
''' The room views (Form_Local): section plane, the row or column the section cuts, and the
''' enlarged views.
''' </summary>
<Collection("Programa")>
Public Class VistasTests

    ''' <summary>
    ''' Non-background pixels along the middle row of a view: the room's drawn length.
    ''' </summary>
    Private Shared Function Largo_Dibujado(ByVal Bit As Bitmap) As Integer
        For x = 0 To Bit.Width - 1
            If Bit.GetPixel(x, Bit.Height \ 2).ToArgb <> Color.WhiteSmoke.ToArgb Then Largo_Dibujado += 1
        Next
    End Function

    ''' <summary>
    ''' Clicks a label, as the user does.
    ''' </summary>
    Private Shared Sub Clic(ByVal Etiqueta As Label)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Etiqueta, {EventArgs.Empty})
    End Sub

    Private Shared Sub Esperar(ByVal Milisegundos As Integer)
        Dim Fin As Date = Date.Now.AddMilliseconds(Milisegundos)
        While Date.Now < Fin
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    <Fact>
    Public Sub El_plano_de_la_seccion_y_su_fila_o_columna_se_pueden_cambiar()
        ImpulsionTests.Seleccionar_Impulsion(2)
        DibujoTests.Disposicion(2, 2)
        Dim Largo_X_Z As Integer = Largo_Dibujado(Local_En_Curso.BitMap_VenaZ)
        MiLocal.Y_Z_RadioButton.PerformClick()
        Try
            Assert.False(Local_En_Curso.VisualizarFilas)
            ' The cut runs across the 4 m width instead of the 5 m depth.
            Assert.True(Largo_Dibujado(Local_En_Curso.BitMap_VenaZ) < Largo_X_Z)
            ' The column list replaces the row list.
            Assert.False(MiLocal.XZ_ComboBox.Visible)
            Assert.True(MiLocal.YZ_ComboBox.Visible)
            MiLocal.YZ_ComboBox.SelectedIndex = 1
            Assert.Equal(2, Local_En_Curso.NumeroFilaColumna)
        Finally
            MiLocal.X_Z_RadioButton.PerformClick()
            DibujoTests.Disposicion(1, 1)
        End Try
    End Sub

    <Fact>
    Public Sub La_seccion_corta_la_columna_elegida()
        ' Two linear slots blowing towards Y = 0; the section runs along Y.
        ImpulsionTests.Seleccionar_Impulsion(3)
        DibujoTests.Disposicion(1, 2)
        Try
            ' The slot of column 2 is turned to blow towards Y = width.
            MiImpulsion.Columna_ComboBox.SelectedItem = "2"
            MiImpulsion.Fila_ComboBox.SelectedItem = "1"
            MiImpulsion.TrackBar_Direccion.Value = MiImpulsion.TrackBar_Direccion.Maximum
            Dim Mitad As Integer = Local_En_Curso.BitMap_VenaZ.Width \ 2
            MiLocal.YZ_ComboBox.SelectedIndex = 0
            Dim Seccion As Bitmap = Local_En_Curso.BitMap_VenaZ
            Assert.True(DibujoTests.Coloreado(Seccion, 0, Mitad) > DibujoTests.Coloreado(Seccion, Mitad))
            MiLocal.YZ_ComboBox.SelectedIndex = 1
            Seccion = Local_En_Curso.BitMap_VenaZ
            Assert.True(DibujoTests.Coloreado(Seccion, 0, Mitad) < DibujoTests.Coloreado(Seccion, Mitad))
        Finally
            MiImpulsion.Fila_ComboBox.SelectedIndex = 0
            MiImpulsion.Columna_ComboBox.SelectedIndex = 0
            DibujoTests.Disposicion(1, 1)
        End Try
    End Sub

    <Fact>
    Public Sub La_curva_de_induccion_se_puede_elegir()
        ImpulsionTests.Seleccionar_Impulsion(2)
        MiLocal.Induccion_RadioButton.PerformClick()
        Try
            Assert.Equal(2, Local_En_Curso.IsoSeleccionado)
            ' Induction ratios run from 1 to 10.
            MiLocal.Iso1.Value = 4
            Assert.Equal(4.0!, Local_En_Curso.IsoInduccion)
        Finally
            MiLocal.Velocidad_RadioButton.PerformClick()
        End Try
    End Sub

    <Fact>
    Public Sub Las_vistas_ampliadas_se_dibujan_y_se_cierran_al_perder_el_foco()
        ImpulsionTests.Seleccionar_Impulsion(2)
        Dim Errores As New List(Of Exception)
        Dim Registrar As Threading.ThreadExceptionEventHandler = Sub(s, e) Errores.Add(e.Exception)
        AddHandler Application.ThreadException, Registrar
        Try
            For Each Etiqueta In {MiLocal.Ampliar_Planta, MiLocal.Ampliar_Seccion}
                Clic(Etiqueta)
                Esperar(300)
                Dim Ampliado As Dibujo_Ampliado = MiAmpliado
                Dim Caja As PictureBox = Ampliado.Agrandado_PictureBox
                Dim Pantalla As New Bitmap(Caja.Width, Caja.Height)
                Graphics.FromImage(Pantalla).CopyFromScreen(Caja.PointToScreen(Point.Empty), Point.Empty, Caja.Size)
                Assert.True(DibujoTests.Coloreado(Pantalla) > 0)
                MiImpulsion.Q_Total_TextBox.Focus()
                Esperar(100)
                Assert.True(Ampliado.IsDisposed)
            Next
            Assert.Empty(Errores)
        Finally
            RemoveHandler Application.ThreadException, Registrar
        End Try
    End Sub

End Class
