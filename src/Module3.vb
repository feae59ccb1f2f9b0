' Renders the plan and section report images of the current room. Each public entry point runs the
' same sequence twice, once into a bitmap sized like the stored normal image and once for the
' extended image. The sequence is: compute the scale, build pens sized to the room, pick a pen per
' wall, then set up a Graphics whose world units are room units with the vertical axis pointing
' up. It then draws contours, room, diffusers and max-velocity markers, stores the bitmap back on
' Local_En_Curso and saves it. All steps share module-level state (Escala, Unidad, Longitud, pens,
' PbY/PbZ, dibujo_Y/dibujo_Z), so the call order inside the entry points matters.
Imports System.Drawing.Drawing2D
Partial Module Module3
    Private Iso(Iteraciones_maximas) As Single
    ''' <summary>
    ''' Takes its first value from whatever room is current when the module is first used;
    ''' Inicializar_variables recomputes it on every render so it tracks the room being drawn.
    ''' </summary>
    Private Ancho_Paredes As Single = Local_En_Curso.Profundidad_Local / 250
    Private LapizBorde As Pen


    Private LapizVentana As Pen
    Private Lapiz_Zona_Ocupada As Pen
    Private Lapiz_Ejes As Pen
    ''' <summary>
    ''' Indexed 1 to 4, one per wall; element 0 is never assigned. Filled by Determinar_Zona_Ocupada
    ''' with references to LapizVentana or LapizBorde.
    ''' </summary>
    Private Lapiz_Pared(4) As Pen
    Private Lapiz_A As Pen
    Private Lapiz_Coordenadas As Pen
    Private Color_Fondo As Color
    Private Factor As Single
    ''' <summary>
    ''' Pixels per room unit, set by the Inicializar_Escala_* routines and used as the world scale
    ''' of the Graphics.
    ''' </summary>
    Private Escala As Single
    ''' <summary>
    ''' Room-unit length that appears as 3.5 pixels (3.5 / Escala). Example: Escala 0.068 gives
    ''' Unidad about 51.5, so markers and text keep a fixed pixel size whatever the room dimensions.
    ''' </summary>
    Private Unidad As Single
    Private Unidad_Iso As Single


    Private Brocha As New SolidBrush(Color.White)
    Private TipoLetra As Font
    ''' <summary>
    ''' Occupied-zone distances for walls 1 to 4; element 0 is never assigned.
    ''' </summary>
    Private D(4) As Single
    Private Lapiz_Difusor As Pen
    Private Lapiz_Vena As Pen

    Private Paso_Posible() As Integer = {1, 2, 5, 10, 20, 50, 0}
    ''' <summary>
    ''' Direction indices (slots 1 and 2) whose jets appear in the section; only the first
    ''' Numero_Direcciones slots are meaningful.
    ''' </summary>
    Private Indice_Direcciones(2) As Integer
    Private Guardar As Boolean = False

    Private dibujo_Y, dibujo_Z As Graphics

    Private Point1, Point2 As PointF
    Private Brocha_Fondo As SolidBrush
    Private Longitud, Longitud_Texto As Single
    Private Paso, I_Paso As Integer
    Private Cte As Single
    ''' <summary>
    ''' Marker radius in multiples of Unidad; with 1, circles are 2*Unidad across, about 7 pixels at
    ''' any scale.
    ''' </summary>
    Private Escala_circulo As Integer = 1
    ''' <summary>
    ''' Inclusive loop bounds and direction count set by Determinar_Filas_Dibujar_Seccion and read
    ''' by Dibujar_Velocidad_Max_Seccion.
    ''' </summary>
    Private Contador_Columnas, Contador_Filas, Numero_Direcciones As Integer
    Private Primera_Columna, Primera_Fila As Integer
    Private Distancia As Single
    Private Rectangulo As RectangleF
    Private X1 As Integer
    Private PbY, PbZ As Bitmap

    ''' <summary>
    ''' Pen widths are fractions of the room depth because drawing happens in room units later
    ''' multiplied by Escala, so lines keep the same relative thickness for any room size. Example:
    ''' depth 10000 gives walls 40, occupied zone 20, axes 25, diffusers 200. The font size comes
    ''' from Unidad, so an Inicializar_Escala_* routine must run first; a Font with size 0 is
    ''' rejected.
    ''' </summary>
    Private Sub Inicializar_variables()
        'Se definen los lapiceros y las fuentes  del dibujo en función de las dimensiones del local

        Ancho_Paredes = Local_En_Curso.Profundidad_Local / 250
        LapizBorde = New Pen(Color.DimGray, Ancho_Paredes)
        LapizVentana = New Pen(Color.DarkBlue, Ancho_Paredes)
        Lapiz_Zona_Ocupada = New Pen(Color.DarkGray, Local_En_Curso.Profundidad_Local / 500)
        Lapiz_Ejes = New Pen(Color.Black, Local_En_Curso.Profundidad_Local / 400)
        Lapiz_Difusor = New Pen(Color.Black, Local_En_Curso.Profundidad_Local / 50)
        Lapiz_Vena = New Pen(Color.Black, Local_En_Curso.Profundidad_Local / 50)
        Lapiz_A = New Pen(Color.Black, Local_En_Curso.Profundidad_Local / 400)
        TipoLetra = New Font("Arial", Unidad * 3)

        Lapiz_Coordenadas = New Pen(Color.Black, Local_En_Curso.Profundidad_Local / 400)
        Lapiz_Coordenadas.EndCap = LineCap.ArrowAnchor

        ' Brocha_Fondo is replaced here, so Preparacion_Dibujo_Report_Planta, which sets its
        ' colour, must come after this routine.
        Brocha_Fondo = New SolidBrush(Color_Fondo)


    End Sub

    ''' <summary>
    ''' For each of walls 1 to 4, Pared(cont) True selects the window pen and the window-to-zone
    ''' distance; False selects the plain wall pen and the wall-to-zone distance. It copies pen
    ''' references, so it must run after Inicializar_variables has created the pens.
    ''' </summary>
    Private Sub Determinar_Zona_Ocupada()
        'Calculamos las distancias a las que ha de ser trazada la zona ocupada
        'Lapiz: lapiz de pared de ventana o miro según se o no ventana
        Dim cont As Integer

        For cont = 1 To 4
            If Local_En_Curso.Pared(cont) = True Then
                Lapiz_Pared(cont) = LapizVentana
                D(cont) = Local_En_Curso.Distancia_Ventana_Zona_Ocupada
            Else
                Lapiz_Pared(cont) = LapizBorde
                D(cont) = Local_En_Curso.Distancia_Pared_Zona_Ocupada
            End If
        Next

    End Sub


    ''' <summary>
    ''' Draws every diffuser of the grid in plan. Wall grilles and nozzles become a line of the
    ''' exterior length, vertical in the rows view and horizontal otherwise. Circular shapes become
    ''' a filled ellipse. Other shapes become a filled rectangle whose sides swap between exterior
    ''' height and length according to the orientation.
    ''' </summary>
    Private Sub Dibujar_Difusor_Planta()
        Dim a As Single  'incremento x debido al espesor
        Dim b As Single  'incremento y debido al espesor
        Dim px, py As Integer


        For px = 1 To Parametros_Impulsion.N_ColumnaX
            For py = 1 To Parametros_Impulsion.N_LineaY

                With DifusorColFil(px, py)
                    'Difusion Rejilla con 1 sola direccion dibuja linea
                    If Plantilla_Impulsion.Tipo_Difusion = "Toberas de largo alcance (pared)" Or Plantilla_Impulsion.Tipo_Difusion = "Rejillas (pared)" Or Plantilla_Impulsion.Tipo_Difusion = "Rejillas (consola)" Then
                        If Local_En_Curso.VisualizarFilas = True Then
                            dibujo_Y.DrawLine(Lapiz_Difusor, .X_D, .Y_D - Resultados_Impulsion.Longitud_Exterior_mm / 2, .X_D, .Y_D + Resultados_Impulsion.Longitud_Exterior_mm / 2)
                        Else
                            dibujo_Y.DrawLine(Lapiz_Difusor, .X_D - Resultados_Impulsion.Longitud_Exterior_mm / 2, .Y_D, .X_D + Resultados_Impulsion.Longitud_Exterior_mm / 2, .Y_D)
                        End If
                    Else

                        ' Dibujar circulo
                        Select Case Plantilla_Impulsion.Forma
                            Case "Circular"
                                dibujo_Y.FillEllipse(Brushes.Black, .X_D - Resultados_Impulsion.Longitud_Exterior_mm / 2, .Y_D - Resultados_Impulsion.Altura_Exterior_mm / 2, Resultados_Impulsion.Longitud_Exterior_mm, Resultados_Impulsion.Altura_Exterior_mm)
                            Case Else
                                a = Math.Abs(Cosinus(Parametros_Impulsion.Orientacion_General * Conv_Radian))
                                b = Math.Abs(Sinus((Parametros_Impulsion.Orientacion_General * Conv_Radian)))
                                ' Example: exterior 600 long and 100 high. At orientation 0 (a=1,
                                ' b=0) longitud=100 and altura=600. With a=0 and b=1 the two
                                ' values swap.
                                Dim longitud As Single = a * Resultados_Impulsion.Altura_Exterior_mm + b * Resultados_Impulsion.Longitud_Exterior_mm
                                Dim altura As Single = b * Resultados_Impulsion.Altura_Exterior_mm + a * Resultados_Impulsion.Longitud_Exterior_mm
                                ' Linear ceiling diffusers put altura along X; the other types put
                                ' longitud along X, so the two families are drawn rotated 90
                                ' degrees from each other.
                                If Plantilla_Impulsion.Tipo_Difusion = "Difusores lineales (techo)" Then
                                    'En el eje x
                                    dibujo_Y.FillRectangle(Brushes.Black, .X_D - altura / 2, .Y_D - longitud / 2, altura, longitud)
                                Else

                                    'En el eje y
                                    dibujo_Y.FillRectangle(Brushes.Black, .X_D - longitud / 2, .Y_D - altura / 2, longitud, altura)
                                End If
                        End Select
                    End If
                End With
            Next
        Next
    End Sub

    Private Sub Dibujar_Velocidad_Max_Planta()

        ' Escala_circulo also starts at 1, so the section markers show before any plan report.
        Escala_circulo = 1


        Dim xpos, distancia_Z, anchura_horizontal As Single
        Dim px, py, i As Integer


        For px = 1 To Parametros_Impulsion.N_ColumnaX
            For py = 1 To Parametros_Impulsion.N_LineaY
                For i = 1 To Plantilla_Impulsion.Direcciones
                    'Si la vel. máxima local es la máxima global dibujamos circulo y valor
                    'Dibujo el circulo que indica la velocidad máxima en el local en  el plano y

                    If Resultados_Impulsion.Vel_max > 0 And Vena(px, py, i).Vmax > Resultados_Impulsion.Vel_max * 0.98 Then
                        ' White fill, then outline, so the marker hides the contours beneath it.
                        dibujo_Y.FillEllipse(Brushes.White, Resultados_Impulsion.X_max(px, py, i) - Escala_circulo * Unidad, Resultados_Impulsion.Y_max(px, py, i) - Escala_circulo * Unidad, 2 * Escala_circulo * Unidad, 2 * Escala_circulo * Unidad)
                        dibujo_Y.DrawEllipse(Lapiz_Ejes, Resultados_Impulsion.X_max(px, py, i) - Escala_circulo * Unidad, Resultados_Impulsion.Y_max(px, py, i) - Escala_circulo * Unidad, 2 * Escala_circulo * Unidad, 2 * Escala_circulo * Unidad)

                    End If

                Next
            Next
        Next

        'Distancia z hasta el circulo que señala vel max  unidades
        xpos = 7
        'Distancia z hasta la cota de las esperados
        distancia_Z = -5 'unidades

        ' The legend's horizontal anchor is the room depth. When the room is wider than deep, it
        ' becomes the mean of width and depth.
        anchura_horizontal = Local_En_Curso.Profundidad_Local
        If Local_En_Curso.Anchura_Local > Local_En_Curso.Profundidad_Local Then anchura_horizontal = (Local_En_Curso.Anchura_Local + Local_En_Curso.Profundidad_Local) / 2

        Dim Cota_Y As Single = 2




        ' Legend circle sits at x = anchura_horizontal - 35*Unidad and spans y from -14 to -12
        ' Unidad, below the room, whose y starts at 0. The label starts at -31.5*Unidad, just
        ' right of the circle.
        If Resultados_Impulsion.Vel_max > 0 Then
            'Poner el valor numerico de la velocidad maxima en el local en el plano y
            dibujo_Y.FillEllipse(Brushes.White, anchura_horizontal + distancia_Z * xpos * Unidad, -Cota_Y * Unidad * xpos, 2 * Escala_circulo * Unidad, 2 * Escala_circulo * Unidad)
            dibujo_Y.DrawEllipse(Lapiz_Ejes, anchura_horizontal + distancia_Z * xpos * Unidad, -Cota_Y * Unidad * xpos, 2 * Escala_circulo * Unidad, 2 * Escala_circulo * Unidad)

            ' Text drawn under the upward Y axis would be mirrored, so the axis is flipped back
            ' for DrawString. The second ScaleTransform(1, -1) restores the previous transform;
            ' leaving it out would mirror everything drawn afterwards.
            dibujo_Y.ScaleTransform(1, -1)
            dibujo_Y.DrawString("Vmax", TipoLetra, Brushes.Black, anchura_horizontal + (0.5 * Escala_circulo + distancia_Z) * xpos * Unidad, (Cota_Y - 0.5) * Unidad * xpos)
            dibujo_Y.ScaleTransform(1, -1)

        End If

    End Sub


    ''' <summary>
    ''' Selects which grid cells and jet directions the section shows. In the rows view it covers
    ''' all columns of the chosen row; otherwise it covers all rows of the chosen column. The fields
    ''' are set only when Impulsion_Activa is true, otherwise they keep whatever a previous call
    ''' left.
    ''' </summary>
    Private Sub Determinar_Filas_Dibujar_Seccion()
        Dim cos_orientacion As Single
        Dim Orientacion_Radianes As Single


        'si solo hay 1 columna  o plano de velocidad en filas dibujamos el plano en la y
        'si solo hay 1 lineas o plano de velocidad en columnas lo dibujamos en el eje x

        If Local_En_Curso.Impulsion_Activa Then


            ' Rows view walks every column of the row chosen in Form_Local (NumeroFilaColumna).
            ' Columns view walks every row of the chosen column.
            If Local_En_Curso.VisualizarFilas = True Then
                Primera_Columna = 1 : Contador_Columnas = Parametros_Impulsion.N_ColumnaX
                Primera_Fila = Local_En_Curso.NumeroFilaColumna : Contador_Filas = Local_En_Curso.NumeroFilaColumna
            Else
                Primera_Columna = Local_En_Curso.NumeroFilaColumna : Contador_Columnas = Local_En_Curso.NumeroFilaColumna
                Primera_Fila = 1 : Contador_Filas = Parametros_Impulsion.N_LineaY
            End If

            Orientacion_Radianes = Parametros_Impulsion.Orientacion_General * Conv_Radian
            ' The tests below compare this value exactly with 1 and 0, so only orientations for
            ' which Cosinus returns exactly those values count as aligned with the section plane.
            cos_orientacion = Math.Abs(Cosinus(Orientacion_Radianes))

            ' Example: a 4-direction diffuser at orientation 0 has cos_orientacion 1. The rows
            ' view shows directions 1 and 2; the columns view fails the test, which needs 0, and
            ' shows 3 and 4. A Direcciones value outside 1 to 4 leaves Numero_Direcciones and the
            ' indices unchanged.
            Select Case Plantilla_Impulsion.Direcciones
                'Si solo tenemos para la sección un plano calculamos cuando hay que hacerlo aunque en el motor
                'de cálculo ya estén rectificados los planos respecto a la orientación del difusor
                Case 1
                    If Plantilla_Impulsion.Tipo_Difusion = "Rejillas (pared)" Or Plantilla_Impulsion.Tipo_Difusion = "Rejillas (consola)" Or Plantilla_Impulsion.Tipo_Difusion = "Toberas de largo alcance (pared)" Or (Local_En_Curso.VisualizarFilas = True And cos_orientacion = 1) Or (Local_En_Curso.VisualizarFilas = False And cos_orientacion = 0) Then
                        Numero_Direcciones = 1
                        Indice_Direcciones(1) = 1
                    Else
                        ' Zero makes Dibujar_Velocidad_Max_Seccion skip its inner loop, so no
                        ' markers are drawn.
                        Numero_Direcciones = 0
                    End If
                Case 2
                    If Plantilla_Impulsion.Tipo_Difusion = "Difusores lineales (techo)" Or (Local_En_Curso.VisualizarFilas = True And cos_orientacion = 1) Or (Local_En_Curso.VisualizarFilas = False And cos_orientacion = 0) Then
                        Numero_Direcciones = 2
                        Indice_Direcciones(1) = 1
                        Indice_Direcciones(2) = 2
                    Else
                        Numero_Direcciones = 0
                    End If
                Case 3
                    If (Local_En_Curso.VisualizarFilas = True And cos_orientacion = 1) Or (Local_En_Curso.VisualizarFilas = False And cos_orientacion = 0) Then
                        Numero_Direcciones = 2
                        Indice_Direcciones(1) = 1
                        Indice_Direcciones(2) = 2
                    Else
                        ' With three directions and no alignment, only direction 3 lies in the
                        ' plane shown.
                        Numero_Direcciones = 1
                        Indice_Direcciones(1) = 3

                    End If
                Case 4
                    'Si tenemos una columna o fila con las 4 direcciones, siempre el plano de velocidad se ve bien
                    Numero_Direcciones = 2
                    If (Local_En_Curso.VisualizarFilas = True And cos_orientacion = 1) Or (Local_En_Curso.VisualizarFilas = False And cos_orientacion = 0) Then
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
    ''' Projects every diffuser of the grid onto the section, not only the selected row or column.
    ''' Wall grilles and nozzles become a segment of the exterior height tilted by the installation
    ''' angle. The others become a horizontal segment at Z_D whose length matches the diffuser's
    ''' plan extent along the section axis.
    ''' </summary>
    Private Sub Dibujar_Difusor_Seccion()

        Dim a, b As Single
        Dim px, py As Integer


        For px = 1 To Parametros_Impulsion.N_ColumnaX
            For py = 1 To Parametros_Impulsion.N_LineaY
                With DifusorColFil(px, py)
                    'Difusion Rejilla con 1 sola direccion dibuja linea
                    If Plantilla_Impulsion.Tipo_Difusion = "Toberas de largo alcance (pared)" Or Plantilla_Impulsion.Tipo_Difusion = "Rejillas (pared)" Or Plantilla_Impulsion.Tipo_Difusion = "Rejillas (consola)" Then
                        ' Math.Cos/Math.Sin take the installation angle converted with
                        ' Conv_Radian. At angle 0, a=1 and b=0, giving a vertical segment centred
                        ' on (X_D, Z_D).
                        a = Math.Cos(Parametros_Impulsion.Angulo_instalacion * Conv_Radian)
                        b = Math.Sin(Parametros_Impulsion.Angulo_instalacion * Conv_Radian)

                        ' px / 2 is floating division, so the test is true for odd columns.
                        ' Example: px=3 gives 1.5 against 1. Even columns get the segment tilted
                        ' the opposite way.
                        If Math.Truncate(px / 2) <> px / 2 Then

                            dibujo_Z.DrawLine(Lapiz_Difusor, .X_D + Resultados_Impulsion.Altura_Exterior_mm / 2 * b, .Z_D - Resultados_Impulsion.Altura_Exterior_mm / 2 * a, .X_D - Resultados_Impulsion.Altura_Exterior_mm / 2 * b, .Z_D + Resultados_Impulsion.Altura_Exterior_mm / 2 * a)
                        Else
                            dibujo_Z.DrawLine(Lapiz_Difusor, .X_D + Resultados_Impulsion.Altura_Exterior_mm / 2 * b, .Z_D + Resultados_Impulsion.Altura_Exterior_mm / 2 * a, .X_D - Resultados_Impulsion.Altura_Exterior_mm / 2 * b, .Z_D - Resultados_Impulsion.Altura_Exterior_mm / 2 * a)
                        End If

                    Else

                        a = Math.Abs(Cosinus(Parametros_Impulsion.Orientacion_General * Conv_Radian))
                        b = Math.Abs(Sinus((Parametros_Impulsion.Orientacion_General * Conv_Radian)))

                        Dim longitud As Single = a * Resultados_Impulsion.Altura_Exterior_mm + b * Resultados_Impulsion.Longitud_Exterior_mm
                        Dim altura As Single = b * Resultados_Impulsion.Altura_Exterior_mm + a * Resultados_Impulsion.Longitud_Exterior_mm

                        ' Rows view measures along X and columns view along Y. Each branch reuses
                        ' the same extent the plan uses on that axis: altura on X and longitud on
                        ' Y for linear ceiling diffusers, and the reverse for the rest.
                        If Local_En_Curso.VisualizarFilas Then
                            If Plantilla_Impulsion.Tipo_Difusion = "Difusores lineales (techo)" Then

                                dibujo_Z.DrawLine(Lapiz_Difusor, .X_D - altura / 2, .Z_D, .X_D + altura / 2, .Z_D)
                            Else

                                dibujo_Z.DrawLine(Lapiz_Difusor, .X_D - longitud / 2, .Z_D, .X_D + longitud / 2, .Z_D)
                            End If
                        Else
                            If Plantilla_Impulsion.Tipo_Difusion = "Difusores lineales (techo)" Then
                                dibujo_Z.DrawLine(Lapiz_Difusor, .Y_D - longitud / 2, .Z_D, .Y_D + longitud / 2, .Z_D)
                            Else
                                dibujo_Z.DrawLine(Lapiz_Difusor, .Y_D - altura / 2, .Z_D, .Y_D + altura / 2, .Z_D)
                            End If
                        End If

                    End If

                End With
            Next
        Next

    End Sub
    ''' <summary>
    ''' Places the same markers as the plan, but only for the cells and directions chosen by
    ''' Determinar_Filas_Dibujar_Seccion. Horizontal position is X_max in the rows view and Y_max in
    ''' the columns view, vertical position is Z_max. It therefore must run after that routine.
    ''' </summary>
    Private Sub Dibujar_Velocidad_Max_Seccion()

        If Resultados_Impulsion.Vel_max > 0 Then

            Dim px, py, i As Integer
            Dim XMaxDir As Single

            For px = Primera_Columna To Contador_Columnas
                For py = Primera_Fila To Contador_Filas
                    For i = 1 To Numero_Direcciones

                        If Local_En_Curso.VisualizarFilas Then
                            XMaxDir = Resultados_Impulsion.X_max(px, py, Indice_Direcciones(i))
                        Else
                            XMaxDir = Resultados_Impulsion.Y_max(px, py, Indice_Direcciones(i))
                        End If

                        If Resultados_Impulsion.Vel_max > 0 And Vena(px, py, Indice_Direcciones(i)).Vmax > Resultados_Impulsion.Vel_max * 0.98 Then
                            dibujo_Z.FillEllipse(Brushes.White, XMaxDir - Escala_circulo * Unidad, Resultados_Impulsion.Z_max(px, py, Indice_Direcciones(i)) - Escala_circulo * Unidad, 2 * Escala_circulo * Unidad, 2 * Escala_circulo * Unidad)
                            dibujo_Z.DrawEllipse(Lapiz_Ejes, XMaxDir - Escala_circulo * Unidad, Resultados_Impulsion.Z_max(px, py, Indice_Direcciones(i)) - Escala_circulo * Unidad, 2 * Escala_circulo * Unidad, 2 * Escala_circulo * Unidad)

                        End If
                    Next
                Next
            Next

        End If

    End Sub
    ''' <summary>
    ''' Both passes size the new bitmap from the stored BitMap_VenaY_Report and
    ''' BitMap_VenaY_Report_Extended, so those must already exist. Within each pass, scale comes
    ''' before pens (font uses Unidad), pens before wall selection, and the Graphics setup before
    ''' any drawing.
    ''' </summary>
    Public Sub Dibujo_Report_Planta()

        PbY = New Bitmap(Local_En_Curso.BitMap_VenaY_Report.Width, Local_En_Curso.BitMap_VenaY_Report.Height)
        Guardar = False
        Color_Fondo = Color.White
        Inicializar_Escala_Report_Planta()
        Inicializar_variables()
        Determinar_Zona_Ocupada()

        Preparacion_Dibujo_Report_Planta()

        Module_Calculo.Modif_color(Local_En_Curso)

        ' Room occupies x from 0 to depth and y from 0 to width in world units. This fill paints
        ' that area before the contours, room outline, diffusers and markers, each drawn over the
        ' previous.
        dibujo_Y.FillRectangle(Brushes.White, 0, 0, Local_En_Curso.Profundidad_Local, Local_En_Curso.Anchura_Local)
        Dibujar_Isolvelocidades_Planta()
        Dibujar_Local_Planta()

        Dibujar_Difusor_Planta()
        Dibujar_Velocidad_Max_Planta()

        ' The stored bitmap is replaced by the new drawing before saving. Clearing PbY drops this
        ' module's own field reference to it.
        Local_En_Curso.BitMap_VenaY_Report = PbY
        PbY = Nothing
        GuardarImagen(Local_En_Curso.BitMap_VenaY_Report, Local_En_Curso.Ruta_VenaY_Report)


        PbY = New Bitmap(Local_En_Curso.BitMap_VenaY_Report_Extended.Width, Local_En_Curso.BitMap_VenaY_Report_Extended.Height)
        Guardar = False
        Color_Fondo = Color.White
        Inicializar_Escala_Report_Planta()
        Inicializar_variables()
        Determinar_Zona_Ocupada()

        Preparacion_Dibujo_Report_Planta()

        Module_Calculo.Modif_color(Local_En_Curso)

        dibujo_Y.FillRectangle(Brushes.White, 0, 0, Local_En_Curso.Profundidad_Local, Local_En_Curso.Anchura_Local)
        Dibujar_Isolvelocidades_Planta()
        Dibujar_Local_Planta()

        Dibujar_Difusor_Planta()
        Dibujar_Velocidad_Max_Planta()

        Local_En_Curso.BitMap_VenaY_Report_Extended = PbY
        PbY = Nothing
        GuardarImagen(Local_En_Curso.BitMap_VenaY_Report_Extended, Local_En_Curso.Ruta_VenaY_Report_Extended)

    End Sub
    ''' <summary>
    ''' Scales by Escala with Y negated so room coordinates grow upward, then centres the room.
    ''' TranslateTransform prepends, so the offset is in room units. Example: 800x600 bitmap, depth
    ''' 10000, width 6000, Escala 0.068. Offsets are about 882 and -7412, mapping (0,0) to pixel
    ''' (60,504) and (10000,6000) to (740,96).
    ''' </summary>
    Private Sub Preparacion_Dibujo_Report_Planta()
        'Transformar el plano para tener el area de dibujo hacia arriba
        Liberar(dibujo_Y)
        dibujo_Y = Graphics.FromImage(PbY)

        Dim Imagen_Ancho As Single = PbY.Width / Escala
        Dim Imagen_Alto As Single = PbY.Height / Escala

        dibujo_Y.ScaleTransform(Escala, -Escala) '-1
        dibujo_Y.TranslateTransform((Imagen_Ancho - Local_En_Curso.Profundidad_Local) / 2, -(Imagen_Alto + Local_En_Curso.Anchura_Local) / 2)
        dibujo_Y.Clear(Color_Fondo)
        Brocha_Fondo.Color = Color_Fondo

    End Sub


    ''' <summary>
    ''' Fits the depth across the width and the room width, enlarged by 15%, across the height, then
    ''' keeps the smaller scale. The 0.85 factor leaves a 15% margin. Example: 800x600, depth 10000,
    ''' width 6000 gives min(0.068, 0.0739) = 0.068. PbY must already be allocated.
    ''' </summary>
    Private Sub Inicializar_Escala_Report_Planta()
        'Escala del dibujo
        Factor = 0.85
        Escala = Math.Min(PbY.Width / Local_En_Curso.Profundidad_Local * Factor, PbY.Height / (Local_En_Curso.Anchura_Local * 1.15) * Factor)


        'Unidades logicas del dibujo
        Longitud = Local_En_Curso.Profundidad_Local

        Unidad = 3.5 / Escala

    End Sub

    ''' <summary>
    ''' Same two-pass pattern as the plan report for the section bitmaps. ParaGuardar is copied into
    ''' Guardar for both passes. Determinar_Filas_Dibujar_Seccion must run before
    ''' Dibujar_Velocidad_Max_Seccion, which reads the ranges and direction indices it sets.
    ''' </summary>
    Public Sub Dibujo_Report_Seccion(Optional ByVal ParaGuardar As Boolean = False)

        PbZ = New Bitmap(Local_En_Curso.BitMap_VenaZ_Report.Width, Local_En_Curso.BitMap_VenaZ_Report.Height)
        Guardar = ParaGuardar
        Color_Fondo = Color.White
        Inicializar_Escala_Report_Seccion()
        Inicializar_variables()
        Determinar_Zona_Ocupada()

        Preparacion_Dibujo_Report_Seccion()

        Module_Calculo.Modif_color(Local_En_Curso)


        Determinar_Filas_Dibujar_Seccion()
        ' Fills the section rectangle: horizontal length from Inicializar_Escala_Report_Seccion,
        ' vertical extent the room height.
        dibujo_Z.FillRectangle(Brushes.White, 0, 0, Longitud, Local_En_Curso.Altura_Local)

        Dibujar_Isovelocidades_Seccion()

        Dibujar_Local_Seccion()
        Dibujar_Difusor_Seccion()
        Dibujar_Velocidad_Max_Seccion()

        Local_En_Curso.BitMap_VenaZ_Report = PbZ
        PbZ = Nothing
        GuardarImagen(Local_En_Curso.BitMap_VenaZ_Report, Local_En_Curso.Ruta_VenaZ_Report)


        PbZ = New Bitmap(Local_En_Curso.BitMap_VenaZ_Report_Extended.Width, Local_En_Curso.BitMap_VenaZ_Report_Extended.Height)
        Guardar = ParaGuardar
        Color_Fondo = Color.White
        Inicializar_Escala_Report_Seccion()
        Inicializar_variables()
        Determinar_Zona_Ocupada()

        Preparacion_Dibujo_Report_Seccion()

        Module_Calculo.Modif_color(Local_En_Curso)

        Determinar_Filas_Dibujar_Seccion()
        dibujo_Z.FillRectangle(Brushes.White, 0, 0, Longitud, Local_En_Curso.Altura_Local)

        Dibujar_Isovelocidades_Seccion()

        Dibujar_Local_Seccion()
        Dibujar_Difusor_Seccion()
        Dibujar_Velocidad_Max_Seccion()

        Local_En_Curso.BitMap_VenaZ_Report_Extended = PbZ
        PbZ = Nothing
        GuardarImagen(Local_En_Curso.BitMap_VenaZ_Report_Extended, Local_En_Curso.Ruta_VenaZ_Report_Extended)

    End Sub
    ''' <summary>
    ''' Same upward-Y, centred mapping as the plan, using Longitud and the room height. It relies on
    ''' dibujo_Z already created by Inicializar_Escala_Report_Seccion and, unlike the plan, leaves
    ''' Brocha_Fondo untouched.
    ''' </summary>
    Private Sub Preparacion_Dibujo_Report_Seccion()
        'Transformar el plano para tener el area de dibujo hacia arriba


        Dim Imagen_Ancho As Single = PbZ.Width / Escala
        Dim Imagen_Alto As Single = PbZ.Height / Escala


        dibujo_Z.ScaleTransform(Escala, -Escala) '-1
        dibujo_Z.TranslateTransform((Imagen_Ancho - (Longitud)) / 2, -(Imagen_Alto + Local_En_Curso.Altura_Local) / 2)
        dibujo_Z.Clear(Color_Fondo)

    End Sub

    ''' <summary>
    ''' Unlike the plan path, the Graphics is created here, so this routine must precede
    ''' Preparacion_Dibujo_Report_Seccion. Longitud is the depth in the rows view and the width in
    ''' the columns view, matching the X or Y coordinate used for the horizontal axis when drawing.
    ''' </summary>
    Private Sub Inicializar_Escala_Report_Seccion()
        Liberar(dibujo_Z)
        dibujo_Z = Graphics.FromImage(PbZ)
        'Longitud
        Longitud = Local_En_Curso.Profundidad_Local
        If Local_En_Curso.VisualizarFilas = False Then Longitud = Local_En_Curso.Anchura_Local
        'factor
        Factor = 0.85
        'escala
        Escala = Math.Min(PbZ.Width / Longitud * Factor, PbZ.Height / (Local_En_Curso.Altura_Local * 1.15) * Factor)
        'Unidades lógicas del dibujo
        Unidad = 3.5 / Escala

    End Sub

    ''' <summary>
    ''' Same pen set as Inicializar_variables with every width doubled by factor_memoria, plus a
    ''' Verdana font. The font size again comes from Unidad, so the scale must be computed first.
    ''' </summary>
    Private Sub Inicializar_variables_Guardar()
        'Se definen los lapiceros y las fuentes  del dibujo en función de las dimensiones del local


        Ancho_Paredes = Local_En_Curso.Profundidad_Local / 250
        Dim factor_memoria As Single = 2
        LapizBorde = New Pen(Color.DimGray, Ancho_Paredes * factor_memoria)
        LapizVentana = New Pen(Color.DarkBlue, Ancho_Paredes * factor_memoria)
        Lapiz_Zona_Ocupada = New Pen(Color.DarkGray, Local_En_Curso.Profundidad_Local / 500 * factor_memoria)
        Lapiz_Ejes = New Pen(Color.Black, Local_En_Curso.Profundidad_Local / 400 * factor_memoria)
        Lapiz_Difusor = New Pen(Color.Black, Local_En_Curso.Profundidad_Local / 50 * factor_memoria)
        Lapiz_Vena = New Pen(Color.Black, Local_En_Curso.Profundidad_Local / 50 * factor_memoria)
        Lapiz_A = New Pen(Color.Black, Local_En_Curso.Profundidad_Local / 400 * factor_memoria)
        TipoLetra = New Font("Verdana", Unidad * 3)


        Lapiz_Coordenadas = New Pen(Color.Black, Local_En_Curso.Profundidad_Local / 400 * factor_memoria)
        Lapiz_Coordenadas.EndCap = LineCap.ArrowAnchor

        Brocha_Fondo = New SolidBrush(Color_Fondo)

    End Sub


End Module
