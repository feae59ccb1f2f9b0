''' <summary>
''' Renders the room data tab to a bitmap and checks that its separator line is drawn: dark at the
''' line's midpoint, light six pixels below it.
''' </summary>
<Collection("Programa")>
Public Class LineasTests

    <Fact>
    Public Sub La_pestana_de_datos_del_local_pinta_sus_lineas_separadoras()
        Dim Datos As Form_DatoLocal = MisDatosLocal
        Dim Linea = Datos.LineShape1
        Using Imagen As New Bitmap(Datos.Width, Datos.Height)
            Datos.DrawToBitmap(Imagen, New Rectangle(0, 0, Datos.Width, Datos.Height))
            Dim Medio As Integer = (Linea.X1 + Linea.X2) \ 2
            Assert.True(Imagen.GetPixel(Medio, Linea.Y1).GetBrightness() < 0.5F)
            Assert.True(Imagen.GetPixel(Medio, Linea.Y1 + 6).GetBrightness() > 0.5F)
        End Using
    End Sub

End Class
