''' <summary>
''' The drawings of the supply tab and the room views: each one must show what its input says.
''' </summary>
<Collection("Programa")>
Public Class DibujoTests

    ''' <summary>
    ''' Picks the rows × columns layout in the supply tab combos, as the user does.
    ''' </summary>
    Friend Shared Sub Disposicion(ByVal Filas As Integer, ByVal Columnas As Integer)
        MiImpulsion.NFilas_ComboBox.SelectedIndex = Filas - 1
        MiImpulsion.NColumnas_ComboBox.SelectedIndex = Columnas - 1
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Types the total supply flow and leaves the box, which raises its Validated.
    ''' </summary>
    Private Shared Sub Caudal(ByVal Texto As String)
        MiImpulsion.Q_Total_TextBox.Focus()
        MiImpulsion.Q_Total_TextBox.Text = Texto
        MiImpulsion.Delta_T_NumericBox.Focus()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Pixels painted in one of the three iso-level colours, counted over the given columns.
    ''' </summary>
    Friend Shared Function Coloreado(ByVal Bit As Bitmap, Optional ByVal Desde As Integer = 0, Optional ByVal Hasta As Integer = -1) As Integer
        If Hasta < 0 Then Hasta = Bit.Width - 1
        Dim Colores() As Integer = {Calc_Color_Iso1.ToArgb, Calc_Color_Iso2.ToArgb, Calc_Color_Iso3.ToArgb}
        For x = Desde To Hasta
            For y = 0 To Bit.Height - 1
                If Colores.Contains(Bit.GetPixel(x, y).ToArgb) Then Coloreado += 1
            Next
        Next
    End Function

    <Fact>
    Public Sub La_geometria_dibuja_cada_difusor_donde_esta()
        ImpulsionTests.Seleccionar_Impulsion(2)
        Disposicion(1, 2)
        Try
            Dim Bit As Bitmap = Local_En_Curso.BitMap_Geometria
            ' Same fit as the drawing: the room is centred and scaled to 85 % of the bitmap.
            Dim Escala As Single = Math.Min(Bit.Width / Local_En_Curso.Profundidad_Local * 0.85, Bit.Height / (Local_En_Curso.Anchura_Local * 1.15) * 0.85)
            For i = 1 To 2
                Dim x As Integer = Bit.Width / 2 + (DifusorColFil(i, 1).X_D - Local_En_Curso.Profundidad_Local / 2) * Escala
                Dim y As Integer = Bit.Height / 2 - (DifusorColFil(i, 1).Y_D - Local_En_Curso.Anchura_Local / 2) * Escala
                Assert.True(Bit.GetPixel(x, y).GetBrightness < 0.5)
            Next
            ' Midway between the two diffusers there is only background.
            Assert.True(Bit.GetPixel(Bit.Width / 2, Bit.Height / 2 + 3).GetBrightness > 0.9)
        Finally
            Disposicion(1, 1)
        End Try
    End Sub

    <Fact>
    Public Sub La_planta_llega_mas_lejos_con_mas_caudal_o_menos_isovelocidad()
        ImpulsionTests.Seleccionar_Impulsion(2)
        Disposicion(1, 1)
        Try
            Caudal("250")
            Dim Poco_Caudal As Integer = Coloreado(Local_En_Curso.BitMap_VenaY)
            Caudal("500")
            Dim Mas_Caudal As Integer = Coloreado(Local_En_Curso.BitMap_VenaY)
            Assert.True(Mas_Caudal > Poco_Caudal)
            MiLocal.Iso1.Value = 0.1D
            Assert.True(Coloreado(Local_En_Curso.BitMap_VenaY) > Mas_Caudal)
        Finally
            MiLocal.Iso1.Value = 0.25D
            Caudal("1000")
        End Try
    End Sub

    <Fact>
    Public Sub El_espectro_muestra_las_ocho_bandas_de_Lw()
        ImpulsionTests.Seleccionar_Impulsion(2)
        Caudal("200")
        Try
            With MiImpulsion.DataGridView1
                Assert.Equal(8, .Columns.Count)
                Assert.Equal("63", .Columns(0).HeaderText)
                Assert.Equal("8K", .Columns(7).HeaderText)
                For b = 0 To 7
                    Assert.Equal(LwA_LimitadoSinUnidad(Resultados_Impulsion.Lw_dB(b, 0)), .Rows(0).Cells(b).Value)
                Next
            End With
        Finally
            Caudal("1000")
        End Try
    End Sub

    <Fact>
    Public Sub La_presion_sonora_se_toma_bajo_los_difusores_centrales()
        ImpulsionTests.Seleccionar_Impulsion(2)
        ' Two columns: one point under each central diffuser, at the top of the occupied zone.
        Disposicion(1, 2)
        Assert.Equal(New PointF(DifusorColFil(1, 1).X_D, DifusorColFil(1, 1).Y_D), P1)
        Assert.Equal(New PointF(DifusorColFil(2, 1).X_D, DifusorColFil(2, 1).Y_D), P2)
        Assert.Equal(Local_En_Curso.Altura_Maxima_Zona_Ocupada, H_Critica)
        ' Three columns: only the middle one; the second point is absent.
        Disposicion(1, 3)
        Assert.Equal(DifusorColFil(2, 1).X_D, P1.X)
        Assert.Equal(New PointF(0, 0), P2)
        ' A wall grille sits outside the occupied zone; its point is brought into the zone.
        ImpulsionTests.Seleccionar_Impulsion(1)
        Disposicion(1, 1)
        Assert.Equal(Local_En_Curso.Distancia_Pared_Zona_Ocupada, P1.X)
    End Sub

End Class
