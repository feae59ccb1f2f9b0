Imports System.Drawing.Drawing2D
Partial Module Module_DibujoGeo

    'Lapiceros, brochas y fuente del dibujo de la geometria
    Dim Ancho_Paredes As Single
    Dim Lapiz_Pared As Pen
    Dim Lapiz_Columna As Pen
    Dim Lapiz_Fila As Pen
    Dim Lapiz_Cotas As Pen
    Dim Lapiz_Coordenadas As Pen
    Dim Color_Fondo As Color = Color.White

    ''' <summary>
    ''' Los tres vertices del triangulo de cada flecha de direccion.
    ''' </summary>
    Dim Punto(2) As PointF

    Dim Punto1 As PointF
    Dim Punto2 As PointF

    Dim FactorEscala As Single
    Dim dibujo_geometria As Graphics
    Dim Escala As Single
    Dim Unidad As Single
    Dim TipoLetra As Font

    Dim Lapiz_Difusor As Pen
    Dim Lapiz_Difusor_Gordo As Pen
    Dim Brocha_Flecha As New SolidBrush(Color.SteelBlue)
    Dim Brocha_Difusor As New SolidBrush(Color.DimGray)
    Dim Brocha_Flecha_Parpadeando As New SolidBrush(Color.Red)
    Dim Brocha_Difusor_Parpadeando As New SolidBrush(Color.Red)

    ''' <summary>
    ''' Dibuja en planta (X-Y) el local con la distribucion de difusores de impulsion sobre el bitmap
    ''' recibido, sin sustituirlo. La escala sale del tamaño del bitmap, asi que vale igual para la
    ''' pantalla, el informe y la vista ampliada. No guarda la imagen: eso lo hace quien llama.
    ''' </summary>
    Public Sub Dibujo_Geo(ByVal Parpadeando As Boolean, ByVal Bit As Bitmap, Optional ByVal Dibujar_Cotas As Boolean = False, Optional ByVal Dibujar_DimensionesExt As Boolean = False, Optional ByVal Para_Imprimir As Boolean = False)

        Dim Profundidad As Single = Local_En_Curso.Profundidad_Local
        Dim Anchura As Single = Local_En_Curso.Anchura_Local

        'Escala del dibujo (pixel por unidad del local), como en los dibujos del informe
        FactorEscala = 0.85
        Escala = Math.Min(Bit.Width / Profundidad * FactorEscala, Bit.Height / (Anchura * 1.15) * FactorEscala)
        ' Unidad son 2.5 pixeles (3.5 al imprimir) en unidades del local.
        Unidad = 2.5 / Escala
        If Para_Imprimir Then Unidad = 3.5 / Escala

        'Lapiceros y fuente en función de las dimensiones del local
        Ancho_Paredes = Profundidad / 250
        Lapiz_Pared = New Pen(Color.DimGray, Ancho_Paredes)
        Lapiz_Columna = New Pen(Color.Silver, Profundidad / 500)
        Lapiz_Columna.DashStyle = DashStyle.Dash
        Lapiz_Fila = New Pen(Color.Silver, Profundidad / 500)
        Lapiz_Fila.DashStyle = DashStyle.Dash
        Lapiz_Cotas = New Pen(Color.Black, Profundidad / 500)
        Lapiz_Cotas.StartCap = LineCap.ArrowAnchor
        Lapiz_Cotas.EndCap = LineCap.ArrowAnchor
        Lapiz_Coordenadas = New Pen(Color.Black, Profundidad / 400)
        Lapiz_Coordenadas.EndCap = LineCap.ArrowAnchor
        Lapiz_Difusor = New Pen(Color.Black, Profundidad / 500)
        Lapiz_Difusor_Gordo = New Pen(Color.Black, Profundidad / 50)
        TipoLetra = New Font("Verdana", Unidad * 3)

        'Transformar el plano para tener el area de dibujo hacia arriba, centrado en el bitmap
        dibujo_geometria = Graphics.FromImage(Bit)
        dibujo_geometria.ScaleTransform(Escala, -Escala)
        dibujo_geometria.TranslateTransform((Bit.Width / Escala - Profundidad) / 2, -(Bit.Height / Escala + Anchura) / 2)
        dibujo_geometria.Clear(Color_Fondo)

        With Parametros_Impulsion

            'Columnas (X) y filas (Y) de difusores
            For i = 1 To .N_ColumnaX
                dibujo_geometria.DrawLine(Lapiz_Columna, X_Columna(i), 0, X_Columna(i), Anchura)
            Next
            For j = 1 To .N_LineaY
                dibujo_geometria.DrawLine(Lapiz_Fila, 0, Y_Linea(j), Profundidad, Y_Linea(j))
            Next

            'Paredes del local
            dibujo_geometria.DrawRectangle(Lapiz_Pared, 0, 0, Profundidad, Anchura)

            'Difusores y direcciones de impulsion
            Dim Giro() As Single = {0, 180, 90, 270}
            Dim a, b, Ancho_X, Alto_Y, ux, uy, Tamaño, Bx, By As Single
            Dim Brocha_D, Brocha_F As SolidBrush

            For i = 1 To .N_ColumnaX
                For j = 1 To .N_LineaY
                    With DifusorColFil(i, j)

                        Brocha_D = Brocha_Difusor
                        Brocha_F = Brocha_Flecha
                        If Parpadeando And .Seleccionado Then
                            Brocha_D = Brocha_Difusor_Parpadeando
                            Brocha_F = Brocha_Flecha_Parpadeando
                        End If

                        ' Ancho_X y Alto_Y son lo que ocupa el difusor en X y en Y; las flechas
                        ' salen desde su borde.
                        If Plantilla_Impulsion.Instalacion_Pared Then
                            'Rejillas y toberas de pared: linea gruesa perpendicular al chorro
                            Ancho_X = 0
                            Alto_Y = Resultados_Impulsion.Longitud_Exterior_mm
                            Lapiz_Difusor_Gordo.Color = Brocha_D.Color
                            dibujo_geometria.DrawLine(Lapiz_Difusor_Gordo, .X_D, .Y_D - Alto_Y / 2, .X_D, .Y_D + Alto_Y / 2)
                        ElseIf Plantilla_Impulsion.Forma = "Circular" Then
                            Ancho_X = Resultados_Impulsion.Longitud_Exterior_mm
                            Alto_Y = Resultados_Impulsion.Altura_Exterior_mm
                            dibujo_geometria.FillEllipse(Brocha_D, .X_D - Ancho_X / 2, .Y_D - Alto_Y / 2, Ancho_X, Alto_Y)
                            dibujo_geometria.DrawEllipse(Lapiz_Difusor, .X_D - Ancho_X / 2, .Y_D - Alto_Y / 2, Ancho_X, Alto_Y)
                        Else
                            ' Caja del difusor girado segun la orientacion, como en Dibujar_Difusor_Planta
                            a = Math.Abs(Cosinus(Parametros_Impulsion.Orientacion_General * Conv_Radian))
                            b = Math.Abs(Sinus(Parametros_Impulsion.Orientacion_General * Conv_Radian))
                            Ancho_X = a * Resultados_Impulsion.Altura_Exterior_mm + b * Resultados_Impulsion.Longitud_Exterior_mm
                            Alto_Y = b * Resultados_Impulsion.Altura_Exterior_mm + a * Resultados_Impulsion.Longitud_Exterior_mm
                            If Plantilla_Impulsion.Tipo_Difusion = "Difusores lineales (techo)" Then
                                a = Ancho_X
                                Ancho_X = Alto_Y
                                Alto_Y = a
                            End If
                            dibujo_geometria.FillRectangle(Brocha_D, .X_D - Ancho_X / 2, .Y_D - Alto_Y / 2, Ancho_X, Alto_Y)
                            dibujo_geometria.DrawRectangle(Lapiz_Difusor, .X_D - Ancho_X / 2, .Y_D - Alto_Y / 2, Ancho_X, Alto_Y)
                        End If

                        ' Direcciones horizontales de cada vena, con las mismas reglas que Inicializar_Venas
                        For d = 1 To Plantilla_Impulsion.Direcciones
                            ux = 0
                            uy = 0
                            Tamaño = 4 * Unidad
                            Select Case Plantilla_Impulsion.Tipo_Difusion
                                Case "Rejillas (pared)", "Rejillas (consola)", "Toberas de largo alcance (pared)"
                                    'Las columnas pares soplan en sentido contrario
                                    ux = 1
                                    If Math.Truncate(i / 2) = i / 2 Then ux = -1
                                Case "Difusores (techo)"
                                    If Parametros_Impulsion.Configuracion < 3 Then
                                        ux = Cosinus((.OrientacionDif + Giro(d - 1)) * Conv_Radian)
                                        uy = Sinus((.OrientacionDif + Giro(d - 1)) * Conv_Radian)
                                    End If
                                Case "Difusores lineales (techo)"
                                    ' La via 1 es perpendicular a la ranura, con el signo de
                                    ' Direcciones_Activas; la via 2 es la contraria y solo existe con 2 activas.
                                    If Parametros_Impulsion.Configuracion < 3 And (d = 1 Or .Direcciones_Activas >= 2) Then
                                        ux = -Math.Sign(.Direcciones_Activas) * Sinus(.OrientacionDif * Conv_Radian)
                                        uy = Math.Sign(.Direcciones_Activas) * Cosinus(.OrientacionDif * Conv_Radian)
                                        If d = 2 Then
                                            ux = -ux
                                            uy = -uy
                                        End If
                                        ' Con dos vias sin flujo turbulento, cada flecha crece con su parte de
                                        ' las vias (Factor_Vias para la via 1, el resto para la 2).
                                        If .Direcciones_Activas = 2 And Not .Flujo_TurbulentoActivado Then
                                            If d = 1 Then
                                                Tamaño = Tamaño * 2 * .Factor_Vias / Parametros_Impulsion.Altura_Nominal
                                            Else
                                                Tamaño = Tamaño * 2 * (1 - .Factor_Vias / Parametros_Impulsion.Altura_Nominal)
                                            End If
                                        End If
                                    End If
                            End Select

                            If ux <> 0 Or uy <> 0 Then
                                'Triangulo de la flecha: base junto al borde del difusor y punta hacia fuera
                                Bx = .X_D + ux * (Ancho_X / 2 + Unidad)
                                By = .Y_D + uy * (Alto_Y / 2 + Unidad)
                                Punto(0) = New PointF(Bx + ux * Tamaño, By + uy * Tamaño)
                                Punto(1) = New PointF(Bx - uy * Tamaño / 2, By + ux * Tamaño / 2)
                                Punto(2) = New PointF(Bx + uy * Tamaño / 2, By - ux * Tamaño / 2)
                                dibujo_geometria.FillPolygon(Brocha_F, Punto)
                            End If
                        Next

                    End With
                Next
            Next

            'Ejes de coordenadas en la esquina del origen
            Punto1 = New PointF(-2 * Unidad, -2 * Unidad)
            dibujo_geometria.DrawLine(Lapiz_Coordenadas, Punto1.X, Punto1.Y, 6 * Unidad, Punto1.Y)
            dibujo_geometria.DrawLine(Lapiz_Coordenadas, Punto1.X, Punto1.Y, Punto1.X, 6 * Unidad)

            'Cotas A2/B2 (columnas) encima del local y A1/B1 (filas) a su derecha
            If Dibujar_Cotas Then
                Punto2 = New PointF(Profundidad + 3 * Unidad, Anchura + 3 * Unidad)
                dibujo_geometria.DrawLine(Lapiz_Cotas, 0, Punto2.Y, X_Columna(1), Punto2.Y)
                If .N_ColumnaX > 1 Then dibujo_geometria.DrawLine(Lapiz_Cotas, X_Columna(1), Punto2.Y, X_Columna(2), Punto2.Y)
                dibujo_geometria.DrawLine(Lapiz_Cotas, Punto2.X, 0, Punto2.X, Y_Linea(1))
                If .N_LineaY > 1 Then dibujo_geometria.DrawLine(Lapiz_Cotas, Punto2.X, Y_Linea(1), Punto2.X, Y_Linea(2))
            End If

            ' Los textos se escriben con el eje y invertido de nuevo para que no salgan al reves, por
            ' eso sus coordenadas y cambian de signo. La segunda inversion debe seguir a la primera.
            Dim Centrado As New StringFormat
            Centrado.Alignment = StringAlignment.Center
            Centrado.LineAlignment = StringAlignment.Center
            dibujo_geometria.ScaleTransform(1, -1)

            dibujo_geometria.DrawString("X", TipoLetra, Brushes.Black, 8 * Unidad, 2 * Unidad, Centrado)
            dibujo_geometria.DrawString("Y", TipoLetra, Brushes.Black, -2 * Unidad, -8 * Unidad, Centrado)

            If Dibujar_Cotas Then
                dibujo_geometria.DrawString("A2", TipoLetra, Brushes.Black, X_Columna(1) / 2, -Punto2.Y - 2 * Unidad, Centrado)
                If .N_ColumnaX > 1 Then dibujo_geometria.DrawString("B2", TipoLetra, Brushes.Black, (X_Columna(1) + X_Columna(2)) / 2, -Punto2.Y - 2 * Unidad, Centrado)
                dibujo_geometria.DrawString("A1", TipoLetra, Brushes.Black, Punto2.X + 3.5 * Unidad, -Y_Linea(1) / 2, Centrado)
                If .N_LineaY > 1 Then dibujo_geometria.DrawString("B1", TipoLetra, Brushes.Black, Punto2.X + 3.5 * Unidad, -(Y_Linea(1) + Y_Linea(2)) / 2, Centrado)
            End If

            'Profundidad debajo del local y anchura, en vertical, a su izquierda
            If Dibujar_DimensionesExt Then
                dibujo_geometria.DrawString(Math.Round(Profundidad, 2) & " m", TipoLetra, Brushes.Black, Profundidad / 2, 4 * Unidad, Centrado)
                ' Con el giro de -90 grados el punto (x, y) cae en (y, -x) y el texto se lee de abajo arriba.
                dibujo_geometria.RotateTransform(-90)
                dibujo_geometria.DrawString(Math.Round(Anchura, 2) & " m", TipoLetra, Brushes.Black, Anchura / 2, -4 * Unidad, Centrado)
                dibujo_geometria.RotateTransform(90)
            End If

            dibujo_geometria.ScaleTransform(1, -1)

        End With

        dibujo_geometria.Dispose()

        ' El bitmap de pantalla es la misma imagen que ya muestra el PictureBox, asi que hay que
        ' repintarlo para ver el cambio.
        If Bit Is Local_En_Curso.BitMap_Geometria Then MiImpulsion.Geometria_Planta_XY_PictureBox.Invalidate()

    End Sub

End Module
