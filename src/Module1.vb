' Draws a room and its air-supply results into two picture boxes: a plan on `dibujo_Y`, with depth
' along X and width along Y, and a section on `dibujo_Z`, with height along Z. It can also draw a
' single enlarged plan or section into `MiAmpliado.Agrandado_PictureBox`. Each public entry point
' runs the same fixed chain through module-level fields: compute `Escala`, `Unidad` and
' `Longitud`, rebuild pens and font, pick one pen per wall, create each Graphics with a
' Y-flipping, centring transform, then paint the background, isovelocity zones, room outline,
' diffusers and maximum-velocity markers in that order. The order matters because each step reads
' fields the previous one set. The font size needs `Unidad`, the transforms need `Escala`, and the
' section markers need the row, column and direction ranges chosen by
' `Determinar_Filas_Dibujar_Seccion`.
Imports System.Drawing.Drawing2D
Imports System.text.RegularExpressions
Imports System.Math
Imports System
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.WindowsAPICodePack.Dialogs
Partial Module Module1

    Dim Unidad_Iso As Single
    Dim LapizBorde As Pen
    Dim LapizVentana As Pen
    ''' <summary>
    ''' One pen per wall, indices 1 to 4 only, filled by Determinar_Zona_Ocupada. The entries alias
    ''' LapizBorde or LapizVentana rather than owning pens, so they become disposed whenever
    ''' Inicializar_variables frees those two, until Determinar_Zona_Ocupada runs again.
    ''' </summary>
    Dim Lapiz_Pared(4) As Pen
    ''' <summary>
    ''' The initializer reads Local_En_Curso when the module is first touched; Inicializar_variables
    ''' recomputes it on every redraw, so only that later value reaches the pens.
    ''' </summary>
    Dim Ancho_Paredes As Single = Local_En_Curso.Profundidad_Local / 250
    ''' <summary>
    ''' Distance from each wall (1 to 4) to the occupied zone, chosen per wall by whether it has a
    ''' window.
    ''' </summary>
    Dim D(4) As Single
    Dim Lapiz_Zona_Ocupada As Pen
    Dim Lapiz_Ejes As Pen
    Dim Lapiz_A As Pen
    Dim Lapiz_Coordenadas As Pen
    Dim Color_Fondo As Color
    Dim Brocha As New SolidBrush(Color.White)
    Dim Factor As Single
    Dim Escala As Single
    ''' <summary>
    ''' Length in room units that the current transform turns into 2.5 pixels, used for marker
    ''' radii, legend offsets and the font size.
    ''' </summary>
    Dim Unidad As Single
    Dim TipoLetra As Font
    Dim Lapiz_Difusor As Pen
    Dim Lapiz_Vena As Pen
    Dim dibujo_Y As Graphics
    Dim dibujo_Z As Graphics
    Dim Point1 As PointF
    Dim Point2 As PointF
    Dim Brocha_Fondo As SolidBrush
    ''' <summary>
    ''' Replaced wholesale in En_Prueba by the velocity, temperature or induction array of the first
    ''' jet, depending on the selected iso quantity.
    ''' </summary>
    Dim Iso(Iteraciones_maximas) As Single
    Dim Longitud As Single
    Dim Longitud_Texto As Single
    Dim Paso As Integer
    Dim I_Paso As Integer
    Dim Paso_Posible() As Integer = {1, 2, 5, 10, 20, 50, 0}
    Dim Cte As Single
    Dim Escala_circulo As Integer
    Dim Contador_Columnas As Integer
    Dim Contador_Filas As Integer
    ''' <summary>
    ''' Inclusive loop bounds for the section markers; with rows shown, the fila pair both equal the
    ''' chosen row, so only that row is visited.
    ''' </summary>
    Dim Primera_Columna, Primera_Fila As Integer
    ''' <summary>
    ''' Only elements 1 and 2 are used; together with Numero_Direcciones (0, 1 or 2) they list which
    ''' jet directions lie in the section plane.
    ''' </summary>
    Dim Indice_Direcciones(2) As Integer
    Dim Numero_Direcciones As Integer
    Dim Distancia As Single
    Dim Rectangulo As RectangleF
    Dim X1 As Integer
    Dim Guardar As Boolean = False   'para indicar que se va a guardar el dibujo a final hay que usar letras de mas tamaño

    ''' <summary>
    ''' Picks pixels per room unit as the smallest of three fits, so the plan and the section share
    ''' one scale. Example with depth 10, width 8 and height 3 in 312x303 and ?x279 boxes:
    ''' 312/10*0.85 = 26.52, 303/9.2*0.85 = 27.99, 279/3.45*0.85 = 68.74, so Escala = 26.52.
    ''' </summary>
    Private Sub Inicializar_Escala()
      
        Factor = 0.85 'Factor de seguridad para que la casa no llegue al borde de pictureBox1
        Try 'Calculo del factor de conversión metro/pixel
            ' Width and height are padded by 15% and all three fits by Factor, leaving margin for
            ' the legend drawn below the plan.
            Escala = Min(Form_Local.Pb_Vena_Y.Width / Local_En_Curso.Profundidad_Local * Factor, _
                         Min(Form_Local.Pb_Vena_Y.Height / (Local_En_Curso.Anchura_Local * 1.15) * Factor, _
                         Form_Local.PB_Vena_Z.Height / (Local_En_Curso.Altura_Local * 1.15) * Factor))
        Catch ex As Exception
            ' When reading the form controls throws, fixed box sizes of 312, 303 and 279 pixels
            ' are used instead, with the same formula.
            Escala = Min(312 / Local_En_Curso.Profundidad_Local * Factor, _
                         Min(303 / (Local_En_Curso.Anchura_Local * 1.15) * Factor, _
                         279 / (Local_En_Curso.Altura_Local * 1.15) * Factor))
        End Try

        ' With Escala = 26.52, Unidad is about 0.094 room units, which is 2.5 pixels on screen.
        Unidad = 2.5 / Escala

        ' Default section length is the depth; Preparacion_Dibujo swaps in the width when columns
        ' are shown.
        Longitud = Local_En_Curso.Profundidad_Local


    End Sub

    ''' <summary>
    ''' Disposes the previous pens, font and brush before making new ones, so repeated redraws reuse
    ''' rather than pile up GDI objects. Must run after the scale step because the font size depends
    ''' on Unidad.
    ''' </summary>
    Private Sub Inicializar_variables()
        Liberar(LapizBorde)
        Liberar(LapizVentana)
        Liberar(Lapiz_Zona_Ocupada)
        Liberar(Lapiz_Ejes)
        Liberar(Lapiz_Difusor)
        Liberar(Lapiz_Vena)
        Liberar(Lapiz_A)
        Liberar(TipoLetra)
        Liberar(Lapiz_Coordenadas)
        Liberar(Brocha_Fondo)
        ' Pen widths are fractions of the room depth and are drawn through the scaled transform,
        ' so their on-screen thickness follows the room's size. A 10 deep room gives 0.04 walls,
        ' 0.02 zone lines and 0.2 diffusers.
        Ancho_Paredes = Local_En_Curso.Profundidad_Local / 250
        LapizBorde = New Pen(Color.DimGray, Ancho_Paredes)
        LapizVentana = New Pen(Color.DarkBlue, Ancho_Paredes)
        Lapiz_Zona_Ocupada = New Pen(Color.DarkGray, Local_En_Curso.Profundidad_Local / 500)
        Lapiz_Ejes = New Pen(Color.Black, Local_En_Curso.Profundidad_Local / 400)
        Lapiz_Difusor = New Pen(Color.Black, Local_En_Curso.Profundidad_Local / 50)
        Lapiz_Vena = New Pen(Color.Black, Local_En_Curso.Profundidad_Local / 50)
        Lapiz_A = New Pen(Color.Black, Local_En_Curso.Profundidad_Local / 400)
        TipoLetra = New Font("Verdana", Unidad * 3)

        Lapiz_Coordenadas = New Pen(Color.Black, Local_En_Curso.Profundidad_Local / 400)
        Lapiz_Coordenadas.EndCap = LineCap.ArrowAnchor

        Brocha_Fondo = New SolidBrush(Color_Fondo)

    End Sub



    ''' <summary>
    ''' Disposes only when the reference is set; the caller's field still points at the disposed
    ''' object until it is reassigned.
    ''' </summary>
    Friend Sub Liberar(ByVal Objeto As IDisposable)
        If Objeto IsNot Nothing Then Objeto.Dispose()
    End Sub

    ''' <summary>
    ''' Fills walls 1 to 4: a wall with a window gets the blue pen and the window distance, any
    ''' other wall the grey pen and the plain wall distance.
    ''' </summary>
    Private Sub Determinar_Zona_Ocupada()


        For i = 1 To 4
            If Local_En_Curso.Pared(i) Then 'Si tengo ventana 
                Lapiz_Pared(i) = LapizVentana
                D(i) = Local_En_Curso.Distancia_Ventana_Zona_Ocupada
            Else
                Lapiz_Pared(i) = LapizBorde
                D(i) = Local_En_Curso.Distancia_Pared_Zona_Ocupada
            End If
        Next

    End Sub

    ''' <summary>
    ''' Recreates both Graphics objects and sets each to map room coordinates onto pixels, with Y
    ''' pointing up and the drawing centred. Both the scale and the translation are applied in room
    ''' units, because TranslateTransform is prepended after the scale.
    ''' </summary>
    Private Sub Preparacion_Dibujo()
        Liberar(dibujo_Y)
        Liberar(dibujo_Z)
        dibujo_Y = MiLocal.Pb_Vena_Y.CreateGraphics
        dibujo_Z = MiLocal.PB_Vena_Z.CreateGraphics
        Dim Alto_Y, Ancho_Y As Single
        Dim Alto_Z, Ancho_Z As Single

        Ancho_Y = (MiLocal.Pb_Vena_Y.Width) / Escala
        Alto_Y = (MiLocal.Pb_Vena_Y.Height) / Escala

        ' The negative Y scale puts y = 0 at the bottom, so the later translation must carry a
        ' minus sign.
        dibujo_Y.ScaleTransform(Escala, -Escala)
        ' Centres the room rectangle (0,0)-(depth,width). For example, a 312 pixel box at Escala
        ' 26.52 is 11.76 units wide, so x shifts by (11.76-10)/2 = 0.88. On Y, world 0 lands at
        ' Escala*(Alto+W)/2 pixels and W at Escala*(Alto-W)/2, which is symmetric about the box
        ' centre.
        dibujo_Y.TranslateTransform((Ancho_Y - Local_En_Curso.Profundidad_Local) / 2, -(Alto_Y + Local_En_Curso.Anchura_Local) / 2)
        dibujo_Y.Clear(Color_Fondo)

        Ancho_Z = (MiLocal.PB_Vena_Z.Width) / Escala
        Alto_Z = (MiLocal.PB_Vena_Z.Height) / Escala

        ' When columns rather than rows are shown, the section cuts across the width, so its
        ' horizontal extent becomes the room width.
        If Not Local_En_Curso.VisualizarFilas Then
        Longitud = Local_En_Curso.Anchura_Local
        End If

        dibujo_Z.ScaleTransform(Escala, -Escala)
        ' Same centring as the plan, using the section's horizontal length and the room height.
        dibujo_Z.TranslateTransform((Ancho_Z - Longitud) / 2, -(Alto_Z + Local_En_Curso.Altura_Local) / 2)
        dibujo_Z.Clear(Color_Fondo)
    End Sub

    ''' <summary>
    ''' Selects the iso array and its step unit from IsoSeleccionado (0, 1 or 2), then derives three
    ''' contour values from the first diffuser's K_Dif and the jet area. Paso =
    ''' K_Dif*sqrt(Ak)/(i*Unidad_Iso). For example, K_Dif 2, Ak 0.04 and unit 0.25 give Paso 1.6,
    ''' 0.8 and 0.533 for i = 1, 2 and 3.
    ''' </summary>
    Private Sub En_Prueba()
        ' This local Paso is a Single and hides the module-level Integer Paso inside this method.
        Dim Paso As Single
        Dim C(3) As Single
        C.Initialize()

        With Vena(1, 1, 1)
            Select Case Local_En_Curso.IsoSeleccionado
                Case 0 : Iso = .V : Unidad_Iso = Local_En_Curso.IsoVelocidad
                Case 1 : Iso = .T : Unidad_Iso = Local_En_Curso.IsoTemperatura
                Case 2 : Iso = .Q : Unidad_Iso = Local_En_Curso.IsoInduccion
            End Select

            For i = 1 To 3
                ' Velocity multiplies Paso by Vk, temperature by 0.9 times the temperature
                ' difference, and induction takes its reciprocal.
                Paso = (DifusorColFil(1, 1).K_Dif * Resultados_Impulsion.Ak ^ 0.5) / (i * Unidad_Iso)
                Select Case Local_En_Curso.IsoSeleccionado
                    Case 0
                        C(i) = Paso * Resultados_Impulsion.Vk
                    Case 1 : C(i) = Paso * Local_En_Curso.Delta_T * 0.9
                    Case 2 : C(i) = 1 / Paso
                End Select


            Next

        End With
    End Sub
    ''' <summary>
    ''' Draws every diffuser of the grid in plan at (X_D, Y_D). Wall-type units are drawn as a line,
    ''' circular ones as a filled ellipse, and the rest as a filled axis-aligned rectangle sized
    ''' from the general orientation.
    ''' </summary>
    Private Sub Dibujar_Difusor_Planta()

        ' These locals hide the module fields of the same name, so drawing here leaves the
        ' module's section length untouched.
        Dim D_x, D_y, Longitud_Texto, Pendiente_y, Longitud As Single

        For i = 1 To Parametros_Impulsion.N_ColumnaX
            For j = 1 To Parametros_Impulsion.N_LineaY
                With DifusorColFil(i, j)
                    'Hay formas que no dibujan nada
                    If Plantilla_Impulsion.Tipo_Difusion = "Toberas de largo alcance (pared)" Or _
                             Plantilla_Impulsion.Tipo_Difusion = "Rejillas (pared)" Or _
                             Plantilla_Impulsion.Tipo_Difusion = "Rejillas (consola)" Then
                        ' Wall units appear as a line of the outer length, running along Y when
                        ' rows are shown and along X otherwise.
                        If Local_En_Curso.VisualizarFilas Then
                            dibujo_Y.DrawLine(Lapiz_Difusor, .X_D, .Y_D - _
                                Resultados_Impulsion.Longitud_Exterior_mm / 2, .X_D, .Y_D + _
                                Resultados_Impulsion.Longitud_Exterior_mm / 2)
                        Else
                            dibujo_Y.DrawLine(Lapiz_Difusor, .X_D - _
                                Resultados_Impulsion.Longitud_Exterior_mm / 2, .Y_D, .X_D + _
                                Resultados_Impulsion.Longitud_Exterior_mm / 2, .Y_D)
                        End If
                        'Para difusores toberas de largo alcance techo-pared
                        'ya calculado en el caso anterior
                        'para los difusores lineales q estan en la pared
                        'visualizados desde provincia tendran Londitud_Exterior_mm=0,00001
                    Else
                        Select Case Plantilla_Impulsion.Forma
                            Case "Circular"

                                dibujo_Y.FillEllipse(Brushes.Black, .X_D - Resultados_Impulsion.Longitud_Exterior_mm / 2, .Y_D - _
                               Resultados_Impulsion.Altura_Exterior_mm / 2, Resultados_Impulsion.Longitud_Exterior_mm, _
                               Resultados_Impulsion.Altura_Exterior_mm)

                            Case Else
                                ' Projecting both sides through |cos| and |sin| gives the
                                ' footprint's extent in each axis. At 0 degrees, Longitud equals
                                ' the outer height (the Y extent) and Longitud_Texto equals the
                                ' outer length (the X extent); at 90 degrees the two swap.
                                Pendiente_y = Parametros_Impulsion.Orientacion_General * Conv_Radian

                                D_x = Abs(Cosinus(Pendiente_y))
                                D_y = Abs(Sinus(Pendiente_y))


                                Longitud = D_x * Resultados_Impulsion.Altura_Exterior_mm + D_y * _
                                           Resultados_Impulsion.Longitud_Exterior_mm

                                Longitud_Texto = (D_y * Resultados_Impulsion.Altura_Exterior_mm + (D_x * _
                                           Resultados_Impulsion.Longitud_Exterior_mm))

                                ' Linear ceiling diffusers use the X extent as their width; other
                                ' shapes swap the two extents, turning the rectangle a quarter
                                ' turn.
                                If Plantilla_Impulsion.Tipo_Difusion = "Difusores lineales (techo)" Then
                                    dibujo_Y.FillRectangle(Brushes.Black, .X_D - Longitud_Texto / 2, .Y_D - _
                                      Longitud / 2, Longitud_Texto, Longitud)
                                Else
                                    dibujo_Y.FillRectangle(Brushes.Black, .X_D - Longitud / 2, .Y_D - _
                                     Longitud_Texto / 2, Longitud, Longitud_Texto)
                                End If
                        End Select
                    End If
                End With
            Next

        Next

    End Sub


    ''' <summary>
    ''' Rings every jet whose maximum velocity is above 98% of the overall maximum, placed at that
    ''' jet's maximum point. It then draws a one-ring legend below the plan. Each ring has radius
    ''' Escala_circulo*Unidad, about 2.5 pixels.
    ''' </summary>
    Private Sub Dibujar_Velocidad_Max_Planta()
        Escala_circulo = 1
        For i = 1 To Parametros_Impulsion.N_ColumnaX
            For j = 1 To Parametros_Impulsion.N_LineaY
                For s = 1 To Plantilla_Impulsion.Direcciones

                    ' The Vel_max > 0 test keeps rings from being drawn when there is no result;
                    ' with a zero maximum every jet would otherwise pass the 98% test.
                    If Resultados_Impulsion.Vel_max > 0 And Vena(i, j, s).Vmax > Resultados_Impulsion.Vel_max * 0.98 Then

                        ' White fill first, then the black outline, so the ring hides whatever
                        ' contours lie beneath it.
                        dibujo_Y.FillEllipse(Brushes.White, Resultados_Impulsion.X_max(i, j, s) - _
                                          Escala_circulo * Unidad, Resultados_Impulsion.Y_max(i, j, s) - _
                                          Escala_circulo * Unidad, 2 * Escala_circulo * Unidad, _
                                          2 * Escala_circulo * Unidad)

                        dibujo_Y.DrawEllipse(Lapiz_Ejes, Resultados_Impulsion.X_max(i, j, s) - _
                                         Escala_circulo * Unidad, Resultados_Impulsion.Y_max(i, j, s) - _
                                         Escala_circulo * Unidad, 2 * Escala_circulo * Unidad, _
                                          2 * Escala_circulo * Unidad)
                    End If
                Next
            Next
        Next

        Dim DistanciaPlanta, DistanciaSeccion, DistanciaY As Single

        DistanciaPlanta = 7
        DistanciaSeccion = -5
        DistanciaY = 2

        Dim Profundidad_auxiliar As Single

        Profundidad_auxiliar = Local_En_Curso.Profundidad_Local


        ' When the room is wider than deep, the legend is moved right to the mean of the two
        ' sizes; for example, depth 10 and width 12 give 11.
        If Local_En_Curso.Anchura_Local > Local_En_Curso.Profundidad_Local Then
            Profundidad_auxiliar = (Local_En_Curso.Anchura_Local + Local_En_Curso.Profundidad_Local) / 2
        End If
        If Resultados_Impulsion.Vel_max > 0 Then

            ' The legend ring's top-left corner is 35 Unidad left of that point and 14 Unidad
            ' below the floor line; the ring spans y -14 to -12 Unidad.
            dibujo_Y.FillEllipse(Brushes.White, Profundidad_auxiliar + DistanciaSeccion * DistanciaPlanta * Unidad, -DistanciaY * Unidad * DistanciaPlanta, 2 * Escala_circulo * Unidad, 2 * Escala_circulo * Unidad)

            dibujo_Y.DrawEllipse(Lapiz_Ejes, Profundidad_auxiliar + DistanciaSeccion * DistanciaPlanta * Unidad, -DistanciaY * Unidad * DistanciaPlanta, 2 * Escala_circulo * Unidad, 2 * Escala_circulo * Unidad)

            'String VMAX
            dibujo_Y.ScaleTransform(1, -1)
            ' The x offset of (0.5-5)*7 = -31.5 Unidad puts the label 1.5 Unidad right of the
            ' ring's right edge at -33 Unidad.
            dibujo_Y.DrawString("Vmax", TipoLetra, _
            Brushes.Black, Profundidad_auxiliar + (0.5 * Escala_circulo + DistanciaSeccion) * DistanciaPlanta * Unidad, (-0.5 + DistanciaY) * Unidad * DistanciaPlanta)

            dibujo_Y.ScaleTransform(1, -1)
        End If

    End Sub
    ''' <summary>
    ''' This chooses what the section shows: only the row chosen in Form_Local (NumeroFilaColumna)
    ''' when rows are shown, only the chosen column otherwise, and only the jet directions lying in that plane. a is |cos| of the
    ''' orientation; the code treats a = 1 as aligned with X and a = 0 as aligned with Y. These are
    ''' exact comparisons, so any other angle matches neither. If Impulsion_Activa is false, or
    ''' Direcciones is not 1 to 4, the counts and indices keep their previous values.
    ''' </summary>
    Private Sub Determinar_Filas_Dibujar_Seccion()
        Dim a As Single
        Dim Pendiente As Single
        If Local_En_Curso.Impulsion_Activa Then
            If Local_En_Curso.VisualizarFilas Then
                Primera_Columna = 1 : Contador_Columnas = Parametros_Impulsion.N_ColumnaX
                Primera_Fila = Local_En_Curso.NumeroFilaColumna : Contador_Filas = Local_En_Curso.NumeroFilaColumna
            Else
                Primera_Columna = Local_En_Curso.NumeroFilaColumna : Contador_Columnas = Local_En_Curso.NumeroFilaColumna
                Primera_Fila = 1 : Contador_Filas = Parametros_Impulsion.N_LineaY
            End If
            Pendiente = Parametros_Impulsion.Orientacion_General * Conv_Radian
            a = Abs(Cosinus(Pendiente))

            Select Case Plantilla_Impulsion.Direcciones
                Case 1
                    If Plantilla_Impulsion.Tipo_Difusion = "Rejillas (pared)" Or _
                        Plantilla_Impulsion.Tipo_Difusion = "Rejillas (consola)" Or _
                        Plantilla_Impulsion.Tipo_Difusion = "Toberas de largo alcance (pared)" Or _
                        Local_En_Curso.VisualizarFilas And a = 1 Or _
                        Not Local_En_Curso.VisualizarFilas And a = 0 Then
                        Numero_Direcciones = 1
                        Indice_Direcciones(1) = 1
                    Else : Numero_Direcciones = 0
                    End If
                Case 2
                    If Plantilla_Impulsion.Tipo_Difusion = "Difusores lineales (techo)" Or _
                        Local_En_Curso.VisualizarFilas And a = 1 Or _
                        Not Local_En_Curso.VisualizarFilas And a = 0 Then

                        Numero_Direcciones = 2
                        Indice_Direcciones(1) = 1
                        Indice_Direcciones(2) = 2
                    Else : Numero_Direcciones = 0
                    End If
                ' With three directions, an aligned section shows the opposing pair 1 and 2;
                ' otherwise only direction 3 is kept.
                Case 3
                    If Local_En_Curso.VisualizarFilas And a = 1 Or _
                        Not Local_En_Curso.VisualizarFilas And a = 0 Then
                        Numero_Direcciones = 2
                        Indice_Direcciones(1) = 1
                        Indice_Direcciones(2) = 2
                    Else
                        Numero_Direcciones = 1
                        Indice_Direcciones(1) = 3
                    End If
                ' Four directions always yield two in the plane: 1 and 2 when aligned, else 3 and
                ' 4.
                Case 4
                    Numero_Direcciones = 2
                    If Local_En_Curso.VisualizarFilas And a = 1 Or _
                       Not Local_En_Curso.VisualizarFilas And a = 0 Then
                        Indice_Direcciones(1) = 1
                        Indice_Direcciones(2) = 2
                    Else
                        Indice_Direcciones(1) = 3
                        Indice_Direcciones(2) = 4
                    End If

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Draws every diffuser of the grid in the section, not only the chosen row or column, each as
    ''' a line at its height Z_D.
    ''' </summary>
    Private Sub Dibujar_Difusor_Seccion()
        Dim Longitud, Longitud_Texto, D_x, D_y, Pendiente_x As Single

        For i = 1 To Parametros_Impulsion.N_ColumnaX
            For j = 1 To Parametros_Impulsion.N_LineaY
                With DifusorColFil(i, j)
                    'Hay formas que no dibujan nada
                    If Plantilla_Impulsion.Tipo_Difusion = "Toberas de largo alcance (pared)" Or _
                         Plantilla_Impulsion.Tipo_Difusion = "Rejillas (pared)" Or _
                         Plantilla_Impulsion.Tipo_Difusion = "Rejillas (consola)" Then
                        'Hay osciaciones grullas dentro del mismo difusor,esto pasa
                        'cuando el angulo de instalacion = 130

                        D_x = Cos(Parametros_Impulsion.Angulo_instalacion * Conv_Radian)

                        D_y = Sin(Parametros_Impulsion.Angulo_instalacion * Conv_Radian)

                        ' Int(i/2) equals i/2 only for even columns; for example, i = 3 gives 1
                        ' against 1.5. Odd columns tilt one way and even columns the mirrored way.
                        If Not Int(i / 2) = i / 2 Then

                            dibujo_Z.DrawLine(Lapiz_Difusor, .X_D + Resultados_Impulsion.Altura_Exterior_mm / 2 * D_y, .Z_D - _
                                          Resultados_Impulsion.Altura_Exterior_mm / 2 * D_x, .X_D - _
                                          Resultados_Impulsion.Altura_Exterior_mm / 2 * D_y, .Z_D + _
                                          Resultados_Impulsion.Altura_Exterior_mm / 2 * D_x)
                        Else
                            dibujo_Z.DrawLine(Lapiz_Difusor, .X_D + Resultados_Impulsion.Altura_Exterior_mm / 2 * D_y, .Z_D + _
                                          Resultados_Impulsion.Altura_Exterior_mm / 2 * D_x, .X_D - _
                                          Resultados_Impulsion.Altura_Exterior_mm / 2 * D_y, .Z_D - _
                                          Resultados_Impulsion.Altura_Exterior_mm / 2 * D_x)
                        End If
                        'Para difusores toberas de largo alcance techo-pared
                        'ya calculado en el caso anterior
                        'para los difusores lineales q estan en la pared
                        'visualizados desde provincia tendran Londitud_Exterior_mm=0,00001
                    Else

                        Pendiente_x = Parametros_Impulsion.Orientacion_General * Conv_Radian

                        D_x = Abs(Cosinus(Pendiente_x))
                        D_y = Abs(Sinus(Pendiente_x))

                        ' The same projections as in the plan, with the names swapped: Longitud
                        ' here is the footprint's X extent for linear units, and Longitud_Texto is
                        ' the X extent for other shapes.
                        Longitud_Texto = D_x * Resultados_Impulsion.Altura_Exterior_mm + D_y * _
                                Resultados_Impulsion.Longitud_Exterior_mm
                        Longitud = D_y * Resultados_Impulsion.Altura_Exterior_mm + (D_x * _
                                   Resultados_Impulsion.Longitud_Exterior_mm)


                        ' Each line's length equals the diffuser's plan footprint along the
                        ' section's horizontal axis: X when rows are shown, Y when columns are.
                        If Local_En_Curso.VisualizarFilas Then
                            If Plantilla_Impulsion.Tipo_Difusion = "Difusores lineales (techo)" Then
                                dibujo_Z.DrawLine(Lapiz_Difusor, .X_D - Longitud / 2, .Z_D - 0, .X_D + Longitud / 2, .Z_D + 0)
                            Else
                                dibujo_Z.DrawLine(Lapiz_Difusor, .X_D - Longitud_Texto / 2, .Z_D, .X_D + Longitud_Texto / 2, .Z_D)
                            End If
                        Else
                            If Plantilla_Impulsion.Tipo_Difusion = "Difusores lineales (techo)" Then
                                dibujo_Z.DrawLine(Lapiz_Difusor, .Y_D - Longitud_Texto / 2, .Z_D, .Y_D + Longitud_Texto / 2, .Z_D)
                            Else
                                dibujo_Z.DrawLine(Lapiz_Difusor, .Y_D - Longitud / 2, .Z_D, .Y_D + Longitud / 2, .Z_D)
                            End If
                        End If
                    End If
                End With
            Next

        Next

    End Sub
    ''' <summary>
    ''' Rings the above-98% maxima only for the row or column range and directions chosen by
    ''' Determinar_Filas_Dibujar_Seccion. The horizontal position is the X or Y maximum to match the
    ''' section axis, and the vertical position is the Z maximum.
    ''' </summary>
    Private Sub Dibujar_Velocidad_Max_Seccion()
        If Resultados_Impulsion.Vel_max > 0 Then
            Dim Valor As Single
            For i = Primera_Columna To Contador_Columnas
                For j = Primera_Fila To Contador_Filas
                    ' When Numero_Direcciones is 0, no jet lies in the section plane and this loop
                    ' does nothing.
                    For dir = 1 To Numero_Direcciones
                        If Local_En_Curso.VisualizarFilas Then
                            Valor = Resultados_Impulsion.X_max(i, j, Indice_Direcciones(dir))
                        Else
                            Valor = Resultados_Impulsion.Y_max(i, j, Indice_Direcciones(dir))
                        End If
                        If Resultados_Impulsion.Vel_max > 0 And Vena(i, j, Indice_Direcciones(dir)).Vmax > Resultados_Impulsion.Vel_max * 0.98 Then

                            ' The radius uses Escala_circulo, which only
                            ' Dibujar_Velocidad_Max_Planta assigns, setting it to 1.
                            dibujo_Z.FillEllipse(Brushes.White, Valor - _
                                              Escala_circulo * Unidad, Resultados_Impulsion.Z_max(i, j, Indice_Direcciones(dir)) - _
                                              Escala_circulo * Unidad, 2 * Escala_circulo * Unidad, _
                                              2 * Escala_circulo * Unidad)

                            dibujo_Z.DrawEllipse(Lapiz_Ejes, Valor - _
                                  Escala_circulo * Unidad, Resultados_Impulsion.Z_max(i, j, Indice_Direcciones(dir)) - _
                                  Escala_circulo * Unidad, 2 * Escala_circulo * Unidad, _
                                  2 * Escala_circulo * Unidad)
                        End If
                    Next
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Redraws both plan and section in the form's two boxes, but only once Cargado is set and the
    ''' current view is not 2. Results layers are added only in view 1 with supply active.
    ''' </summary>
    Public Sub Dibujo1(Optional ByVal ParaGuardar As Boolean = False)
        If Cargado Then
            Guardar = ParaGuardar
            If Local_En_Curso.Vista_En_Curso <> 2 And Cargado Then ' <> 2 No dibujara
                Color_Fondo = Color.WhiteSmoke
                ' The order is required: the scale sets Unidad for the font,
                ' Determinar_Zona_Ocupada re-points wall pens at the freshly made pens, and
                ' Preparacion_Dibujo needs Escala.
                Inicializar_Escala()
                Inicializar_variables()
                Determinar_Zona_Ocupada()
                Preparacion_Dibujo()
                Modif_color(Local_En_Curso)

                ' The room floor is painted white in room units over the WhiteSmoke background,
                ' before any layer is drawn on it.
                dibujo_Y.FillRectangle(Brushes.White, 0, 0, _
                                     Local_En_Curso.Profundidad_Local, _
                                       Local_En_Curso.Anchura_Local)
                ' Contours go down before the outline, so walls and diffusers are painted over
                ' them.
                If Local_En_Curso.Vista_En_Curso = 1 And Local_En_Curso.Impulsion_Activa Then Dibujar_Isolvelocidades_Planta()

                Dibujar_Local_Planta()

                If Local_En_Curso.Vista_En_Curso = 1 And Local_En_Curso.Impulsion_Activa Then
                    Dibujar_Difusor_Planta()
                    Dibujar_Velocidad_Max_Planta()
                End If

                ' Must precede the section marker pass, which reads the ranges and direction
                ' indices set here.
                Determinar_Filas_Dibujar_Seccion()

                ' The section rectangle uses Longitud as set by Preparacion_Dibujo: the depth with
                ' rows shown, the width otherwise.
                dibujo_Z.FillRectangle(Brushes.White, 0, 0, _
                                     Longitud, _
                                       Local_En_Curso.Altura_Local)

                If Local_En_Curso.Vista_En_Curso = 1 And Local_En_Curso.Impulsion_Activa Then Dibujar_Isovelocidades_Seccion()
                Dibujar_Local_Seccion()


                If Local_En_Curso.Vista_En_Curso = 1 And Local_En_Curso.Impulsion_Activa Then
                    Dibujar_Difusor_Seccion()
                    Dibujar_Velocidad_Max_Seccion()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Plan-only variant for the enlarged box, on a white background; unlike Dibujo1 it does not
    ''' check Cargado or the view before scaling and drawing.
    ''' </summary>
    Public Sub Dibujo_Ampliado_Planta(Optional ByVal ParaGuardar As Boolean = False)
        Guardar = ParaGuardar
        Color_Fondo = Color.White 'Actualización del Color_Fondo
        Inicializar_Escala_Ampliado_Planta()
        Inicializar_variables()
        Determinar_Zona_Ocupada()
        Preparacion_Dibujo_Ampliado_Planta()
        Modif_color(Local_En_Curso)

        dibujo_Y.FillRectangle(Brushes.White, 0, 0, _
                             Local_En_Curso.Profundidad_Local, _
                               Local_En_Curso.Anchura_Local)
        If Local_En_Curso.Vista_En_Curso = 1 And Local_En_Curso.Impulsion_Activa Then Dibujar_Isolvelocidades_Planta()

        Dibujar_Local_Planta()

        If Local_En_Curso.Vista_En_Curso = 1 And Local_En_Curso.Impulsion_Activa Then
            Dibujar_Difusor_Planta()
            Dibujar_Velocidad_Max_Planta()
        End If

    End Sub
    ''' <summary>
    ''' Only dibujo_Y is recreated here, with the same centring transform as the normal plan but
    ''' sized to the enlarged box.
    ''' </summary>
    Private Sub Preparacion_Dibujo_Ampliado_Planta()
        Liberar(dibujo_Y)
        dibujo_Y = MiAmpliado.Agrandado_PictureBox.CreateGraphics

        Dim Alto_Y, Ancho_Y As Single

        Ancho_Y = (MiAmpliado.Agrandado_PictureBox.Width) / Escala
        Alto_Y = (MiAmpliado.Agrandado_PictureBox.Height) / Escala

        dibujo_Y.ScaleTransform(Escala, -Escala)
        dibujo_Y.TranslateTransform((Ancho_Y - Local_En_Curso.Profundidad_Local) / 2, -(Alto_Y + Local_En_Curso.Anchura_Local) / 2)
        dibujo_Y.Clear(Color_Fondo)

        Brocha_Fondo.Color = Color_Fondo

    End Sub

    ''' <summary>
    ''' Fits only the plan into the enlarged box, so the section height plays no part in this scale.
    ''' </summary>
    Private Sub Inicializar_Escala_Ampliado_Planta()

        Factor = 0.85 'Factor de seguridad para que la casa no llegue al borde de pictureBox1

        'Calculo del factor de conversión metro/pixel
        Escala = Min(MiAmpliado.Agrandado_PictureBox.Width / Local_En_Curso.Profundidad_Local * Factor, _
                     MiAmpliado.Agrandado_PictureBox.Height / (Local_En_Curso.Anchura_Local * 1.15) * Factor)

        Unidad = 2.5 / Escala

        Longitud = Local_En_Curso.Profundidad_Local

    End Sub

    ''' <summary>
    ''' Section-only variant for the enlarged box. Its scale step, not its preparation step, creates
    ''' dibujo_Z, so the two must run in this order.
    ''' </summary>
    Public Sub Dibujo_Ampliado_Seccion(Optional ByVal ParaGuardar As Boolean = False)

        Guardar = ParaGuardar
        Color_Fondo = Color.White
        Inicializar_Escala_Ampliado_Seccion()
        Inicializar_variables()
        Determinar_Zona_Ocupada()
        Preparacion_Dibujo_Ampliado_Seccion()
        Modif_color(Local_En_Curso)
        Determinar_Filas_Dibujar_Seccion()
        dibujo_Z.FillRectangle(Brushes.White, 0, 0, _
                             Longitud, _
                               Local_En_Curso.Altura_Local)

        If Local_En_Curso.Vista_En_Curso = 1 And Local_En_Curso.Impulsion_Activa Then Dibujar_Isovelocidades_Seccion()

        Dibujar_Local_Seccion()

        If Local_En_Curso.Vista_En_Curso = 1 And Local_En_Curso.Impulsion_Activa Then
            Dibujar_Difusor_Seccion()
            Dibujar_Velocidad_Max_Seccion()
        End If

    End Sub
    ''' <summary>
    ''' Applies the transform to the dibujo_Z that Inicializar_Escala_Ampliado_Seccion just created,
    ''' so the transform starts from identity.
    ''' </summary>
    Private Sub Preparacion_Dibujo_Ampliado_Seccion()

        Dim Alto_Z, Ancho_Z As Single

        Ancho_Z = (MiAmpliado.Agrandado_PictureBox.Width) / Escala
        Alto_Z = (MiAmpliado.Agrandado_PictureBox.Height) / Escala

        dibujo_Z.ScaleTransform(Escala, -Escala)
        dibujo_Z.TranslateTransform((Ancho_Z - Longitud) / 2, -(Alto_Z + Local_En_Curso.Altura_Local) / 2)
        dibujo_Z.Clear(Color_Fondo)

    End Sub
    ''' <summary>
    ''' Sets the section length for the current view first, because the scale fits the box to that
    ''' length and to the padded height.
    ''' </summary>
    Private Sub Inicializar_Escala_Ampliado_Seccion()
        Liberar(dibujo_Z)
        dibujo_Z = MiAmpliado.Agrandado_PictureBox.CreateGraphics
        Longitud = Local_En_Curso.Profundidad_Local
        If Not Local_En_Curso.VisualizarFilas Then
            Longitud = Local_En_Curso.Anchura_Local
        End If
        Factor = 0.85 'Factor de seguridad para que la casa no llegue al borde de pictureBox1

        'Calculo del factor de conversión metro/pixel
        Escala = Min(MiAmpliado.Agrandado_PictureBox.Width / Longitud * Factor, MiAmpliado.Agrandado_PictureBox.Height / (Local_En_Curso.Altura_Local * 1.15) * Factor)

        Unidad = 2.5 / Escala

    End Sub
    ''' <summary>
    ''' Builds pens twice as thick as Inicializar_variables, with the font unchanged. A 10 deep room
    ''' gets 0.08 walls and 0.4 diffusers. The local Factor hides the module's 0.85 Factor, leaving
    ''' that value untouched.
    ''' </summary>
    Private Sub Inicializar_variables_Guardar()

        Ancho_Paredes = Local_En_Curso.Profundidad_Local / 250
        Dim Factor As Single = 2
        LapizBorde = New Pen(Color.DimGray, Ancho_Paredes * Factor)
        LapizVentana = New Pen(Color.DarkBlue, Ancho_Paredes * Factor)
        Lapiz_Zona_Ocupada = New Pen(Color.DarkGray, Local_En_Curso.Profundidad_Local / 500 * Factor)
        Lapiz_Ejes = New Pen(Color.Black, Local_En_Curso.Profundidad_Local / 400 * Factor)
        Lapiz_Difusor = New Pen(Color.Black, Local_En_Curso.Profundidad_Local / 50 * Factor)
        Lapiz_Vena = New Pen(Color.Black, Local_En_Curso.Profundidad_Local / 50 * Factor)
        Lapiz_A = New Pen(Color.Black, Local_En_Curso.Profundidad_Local / 400 * Factor)
        TipoLetra = New Font("Verdana", Unidad * 3)

        Lapiz_Coordenadas = New Pen(Color.Black, Local_En_Curso.Profundidad_Local / 400 * Factor)
        Lapiz_Coordenadas.EndCap = LineCap.ArrowAnchor

        Brocha_Fondo = New SolidBrush(Color_Fondo)

    End Sub


End Module
