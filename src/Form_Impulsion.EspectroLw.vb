Partial Public Class Form_Impulsion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Muestra el espectro de potencia sonora por bandas de octava, de 63 Hz a 8 kHz, para la
    ''' primera posicion de regulacion: en DataGridView1 (debajo de Label_Espectro) y como grafico de
    ''' barras, en dB y en dB(A), en el bitmap del informe ampliado, que se guarda en su ruta.
    ''' </summary>
    Public Sub Trazar_Lw_PorFreq(Optional ByVal Para_Imprimir As Boolean = False)

        Dim Bandas() As String = {"63", "125", "250", "500", "1K", "2K", "4K", "8K"}

        ' Se llama tambien desde el Paint de Principal, asi que las columnas y la fila se crean una
        ' sola vez; despues solo se cambian los valores.
        If Contador_Espectro = 0 Then
            For b = 0 To 7
                DataGridView1.Columns.Add("Lw" & Bandas(b), Bandas(b))
            Next
            DataGridView1.Rows.Add()
            Contador_Espectro = DataGridView1.Columns.Count
        End If

        Dim Lw_Max As Single = 0
        For b = 0 To 7
            DataGridView1.Rows(0).Cells(b).Value = LwA_LimitadoSinUnidad(Resultados_Impulsion.Lw_dB(b, 0))
            If Resultados_Impulsion.Lw_dB(b, 0) > Lw_Max Then Lw_Max = Resultados_Impulsion.Lw_dB(b, 0)
        Next

        'Grafico de barras para el informe ampliado
        With Local_En_Curso

            Dim Grafico As Graphics = Graphics.FromImage(.BitMap_Espectro_Report_Extended)
            Dim Letra As New Font("Arial", .BitMap_Espectro_Report_Extended.Height / 40)
            ' Margenes del 10 % alrededor; cada banda ocupa un octavo del ancho que queda y el eje
            ' vertical llega a la decena por encima del nivel mas alto.
            Dim Margen_X As Single = .BitMap_Espectro_Report_Extended.Width * 0.1
            Dim Margen_Y As Single = .BitMap_Espectro_Report_Extended.Height * 0.1
            Dim Ancho_Banda As Single = (.BitMap_Espectro_Report_Extended.Width - 2 * Margen_X) / 8
            Dim Base_Y As Single = .BitMap_Espectro_Report_Extended.Height - Margen_Y
            Dim dB_Eje As Integer = 10 * (Math.Truncate(Lw_Max / 10) + 1)
            Dim Pixel_dB As Single = (Base_Y - Margen_Y) / dB_Eje
            Dim Lw_A As Single

            Grafico.Clear(Color.White)

            'Lineas de nivel cada 10 dB con su valor a la izquierda
            For n = 0 To dB_Eje Step 10
                Grafico.DrawLine(Pens.LightGray, Margen_X, Base_Y - n * Pixel_dB, .BitMap_Espectro_Report_Extended.Width - Margen_X, Base_Y - n * Pixel_dB)
                Grafico.DrawString(n, Letra, Brushes.Black, Margen_X - Grafico.MeasureString(n, Letra).Width, Base_Y - n * Pixel_dB - Letra.Height / 2)
            Next

            ' En cada banda, la barra de la izquierda es Lw en dB y la de la derecha el mismo nivel
            ' corregido a dB(A) con Correccion_dBA.
            For b = 0 To 7
                Lw_A = Math.Max(0, Resultados_Impulsion.Lw_dB(b, 0) + Correccion_dBA(b))
                Grafico.FillRectangle(Brushes.SteelBlue, Margen_X + (b + 0.15!) * Ancho_Banda, Base_Y - Resultados_Impulsion.Lw_dB(b, 0) * Pixel_dB, 0.35! * Ancho_Banda, Resultados_Impulsion.Lw_dB(b, 0) * Pixel_dB)
                Grafico.FillRectangle(Brushes.DarkOrange, Margen_X + (b + 0.5!) * Ancho_Banda, Base_Y - Lw_A * Pixel_dB, 0.35! * Ancho_Banda, Lw_A * Pixel_dB)
                Grafico.DrawString(Bandas(b), Letra, Brushes.Black, Margen_X + (b + 0.5!) * Ancho_Banda - Grafico.MeasureString(Bandas(b), Letra).Width / 2, Base_Y + 2)
            Next

            'Ejes, unidades y leyenda
            Grafico.DrawLine(Pens.Black, Margen_X, Margen_Y, Margen_X, Base_Y)
            Grafico.DrawLine(Pens.Black, Margen_X, Base_Y, .BitMap_Espectro_Report_Extended.Width - Margen_X, Base_Y)
            Grafico.DrawString("Lw", Letra, Brushes.Black, Margen_X, Margen_Y - 2 * Letra.Height)
            Grafico.DrawString("Hz", Letra, Brushes.Black, .BitMap_Espectro_Report_Extended.Width - Margen_X + 2, Base_Y + 2)
            Grafico.FillRectangle(Brushes.SteelBlue, .BitMap_Espectro_Report_Extended.Width - Margen_X - 4 * Ancho_Banda, Margen_Y - 1.5! * Letra.Height, Letra.Height, Letra.Height)
            Grafico.DrawString("dB", Letra, Brushes.Black, .BitMap_Espectro_Report_Extended.Width - Margen_X - 4 * Ancho_Banda + 1.5! * Letra.Height, Margen_Y - 1.5! * Letra.Height)
            Grafico.FillRectangle(Brushes.DarkOrange, .BitMap_Espectro_Report_Extended.Width - Margen_X - 2 * Ancho_Banda, Margen_Y - 1.5! * Letra.Height, Letra.Height, Letra.Height)
            Grafico.DrawString("dB(A)", Letra, Brushes.Black, .BitMap_Espectro_Report_Extended.Width - Margen_X - 2 * Ancho_Banda + 1.5! * Letra.Height, Margen_Y - 1.5! * Letra.Height)

            Grafico.Dispose()

            GuardarImagen(.BitMap_Espectro_Report_Extended, .Ruta_Espectro_Report_Extended)

        End With

    End Sub

End Class
