' Draws the geometry into a new bitmap the size of a PictureBox, then sets it as that control's
' background image.
Partial Module Module_DibujoGeo
    Public X_Columna() As Single = New Single(1) {}
    Public Y_Linea() As Single = New Single(1) {}
    Public Sub Dibujo_Geo_PB(ByVal Parpadeando As Boolean, ByVal PictureBox_Seleccionado As PictureBox, Optional ByVal Dibujar_Cotas As Boolean = False, Optional ByVal Dibujar_DimensionesExt As Boolean = False, Optional ByVal Para_Imprimir As Boolean = False)

        ' The Bitmap constructor throws if the control's width or height is zero.
        Dim Bit_BackG As New Bitmap(PictureBox_Seleccionado.Width, PictureBox_Seleccionado.Height)

        Call Dibujo_Geo(Parpadeando, Bit_BackG, Dibujar_Cotas, Dibujar_DimensionesExt, Para_Imprimir)

        'Establecer el dibujo del Bitmap como imagen del fondo del PictureBox
        Dim Imagen_Anterior As Image = PictureBox_Seleccionado.BackgroundImage
        PictureBox_Seleccionado.BackgroundImage = Bit_BackG
        ' The old image is disposed only after the swap, so the control never holds a disposed
        ' image.
        If Imagen_Anterior IsNot Nothing Then Imagen_Anterior.Dispose()

    End Sub

End Module
