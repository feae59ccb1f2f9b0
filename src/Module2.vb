' Renders a room's plan and section views onto two bitmaps, stores them back on the room record,
' saves them and, when supply is active, draws the report versions. Dibujo is the entry point. It
' builds fresh bitmaps the size of the room's current ones, then runs scale setup, pen and font
' creation, per-wall pen choice and transform setup in that order, because each step reads module
' fields written by the one before. The helpers share module-level state (Escala, Unidad,
' Longitud, the pens, the two Graphics objects and the section loop bounds) instead of passing
' values. Diffusers and maximum-velocity markers are drawn only when the current view is 1 and
' supply is active.
Imports System.Math
Imports System.Drawing.Drawing2D

Module Module2
    'CARACTERISTICAS GENERALES DEL DIBUJO
    Private Iso(Module_Calculo.Iteraciones_maximas) As Single 'Vector que nos indica la distancia de una determinada isovelocidad a la dirección de impulsión
    Private Unidad_Iso As Single

    'Parámetros a definir segun Local
    Private LapizBorde, LapizVentana, Lapiz_Zona_Ocupada, Lapiz_Ejes, Lapiz_A, Lapiz_Coordenadas As Pen
    Private Color_Fondo As Color
    ''' <summary>
    ''' Initialised from Local_En_Curso when the module is first used; Inicializar_variables
    ''' recomputes it from the room being drawn, e.g. a depth of 10 gives 0.04.
    ''' </summary>
    Private Ancho_Paredes As Single = Local_En_Curso.Profundidad_Local / 250
    ''' <summary>
    ''' Escala maps world units to pixels, Unidad is the world length that lands on 2.5 pixels, and
    ''' Factor is the share of the bitmap the room may fill.
    ''' </summary>
    Private Factor, Escala, Unidad As Single
    Private TipoLetra As Font
    ''' <summary>
    ''' Lapiz_Pared and D are indexed 1 to 4 by wall and filled by Determinar_Zona_Ocupada; index 0
    ''' is never written here.
    ''' </summary>
    Private Lapiz_Pared(4) As Pen
    Private D(4) As Single
    Private Lapiz_Difusor, Lapiz_Vena As Pen
    Private guardar As Boolean = False
    ''' <summary>
    ''' Graphics for the plan (Y) and section (Z) bitmaps, recreated on every draw by
    ''' Preparacion_Dibujo.
    ''' </summary>
    Private dibujo_Y, dibujo_Z As Graphics
    Private Point1, Point2 As PointF
    Private Brocha As New SolidBrush(Color.White)
    Private Brocha_Fondo As SolidBrush
    ''' <summary>
    ''' Longitud is the horizontal extent of the section view: the room depth in the rows view, the
    ''' room width otherwise.
    ''' </summary>
    Private Longitud, Longitud_Texto As Single
    Private Paso As Integer
    Private Paso_Posible() As Integer = {1, 2, 5, 10, 20, 50, 0}
    Private I_Paso As Integer
    Private Cte As Single
    ''' <summary>
    ''' Marker radius in multiples of Unidad; it stays 0 until Dibujar_Velocidad_Max_Planta sets it
    ''' to 1, which in Dibujo happens before the section markers are drawn.
    ''' </summary>
    Private Escala_circulo As Integer
    ''' <summary>
    ''' Column and row loop bounds and the direction list for the section view, written by
    ''' Determinar_Filas_Dibujar_Seccion and read by Dibujar_Velocidad_Max_Seccion.
    ''' </summary>
    Private Contador_Columnas As Integer
    Private Contador_Filas As Integer
    Private Primera_Columna, Primera_Fila As Integer
    Private Numero_Direcciones As Integer
    Private Indice_Direcciones(2) As Integer
    Private Distancia As Single
    Private Rectangulo As RectangleF
    Private X1 As Integer
    Private Bitmap_Y, Bitmap_Z As Bitmap

    ''' <summary>
    ''' Redraws only when Cargado is set and the view is not 2; the finished bitmaps are assigned to
    ''' BitMap_VenaY and BitMap_VenaZ before being saved.
    ''' </summary>
    Sub Dibujo(ByVal Local As Estructura_Local)
        With Local
            If Cargado Then
                If .Vista_En_Curso <> 2 And Cargado = True Then
                    ' The new bitmaps copy the size of the images already held by the room, so
                    ' both must exist before the first draw.
                    Bitmap_Y = New Bitmap(.BitMap_VenaY.Width, .BitMap_VenaY.Height)
                    Bitmap_Z = New Bitmap(.BitMap_VenaZ.Width, .BitMap_VenaZ.Height)

                    Color_Fondo = Color.WhiteSmoke
                    ' Order matters: Inicializar_variables sizes the font from Unidad set here,
                    ' Determinar_Zona_Ocupada hands out the pens created there, and
                    ' Preparacion_Dibujo needs Escala and the new bitmaps.
                    Inicializar_Escala(Local)
                    Inicializar_variables(Local)
                    Determinar_Zona_Ocupada(Local)
                    Preparacion_Dibujo(Local)
                    Modif_color(Local)
                    Dibujar_Local_Planta(Local)

                    'ASPECTO GENERAL EN PLANTA
                    dibujo_Y.FillRectangle(Brushes.White, 0, 0, .Profundidad_Local, .Anchura_Local)

                    'DIBUJAR LAS LÍNEAS ISOVELOCIDADES
                    If .Vista_En_Curso = 1 And .Impulsion_Activa Then Dibujar_Isolvelocidades_Planta(Local)

                    ' DIBUJAR EL LOCAL EN PLANTA
                    Dibujar_Local_Planta(Local)
                    If .Vista_En_Curso = 1 And .Impulsion_Activa Then ' Difusor
                        Dibujar_Difusor_Planta(Local)
                        Dibujar_Velocidad_Max_Planta(Local) 'dibuja el punto de velocidad máxima
                    End If
                    .BitMap_VenaY = Bitmap_Y
                    'ASPECTO GENERAL EN SECCION
                    Determinar_Filas_Dibujar_Seccion(Local)
                    ' The section area is filled in world units from the origin, Longitud wide and
                    ' the room height tall.
                    dibujo_Z.FillRectangle(Brushes.White, 0, 0, Longitud, .Altura_Local)
                    Dibujar_Local_Seccion(Local)

                    'DIBUJAR LAS LÍNEAS ISOVELOCIDADES
                    If .Vista_En_Curso = 1 And .Impulsion_Activa Then Dibujar_Isovelocidades_Seccion(Local)

                    'DIBUJAR EL LOCAL EN SECCIÓN
                    Dibujar_Local_Seccion(Local) '1/11/2007, INCLUIDO BIEN EL BORDE DEL DIBUJO, tamaño sin necesidad
                    If .Vista_En_Curso = 1 And .Impulsion_Activa Then ' Difusor
                        Dibujar_Difusor_Seccion(Local)
                        Dibujar_Velocidad_Max_Seccion(Local) 'dibuja el punto de velocidad máxima
                    End If
                    .BitMap_VenaZ = Bitmap_Z
                End If
            End If
            ' Saving sits outside the Cargado and view checks, so when nothing was redrawn the
            ' images already on the room are written to their paths.
            GuardarImagen(.BitMap_VenaY, .Ruta_VenaY)
            GuardarImagen(.BitMap_VenaZ, .Ruta_VenaZ)
            If .Impulsion_Activa Then
                Dibujo_Report_Planta()
                Dibujo_Report_Seccion(False)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Takes the smallest of three candidate scales so the room fits both bitmaps: depth across the
    ''' plan width, width times 1.15 across the plan height, and height times 1.15 across the
    ''' section height, each times 0.7. Example: a 400 by 300 plan, a 300-high section, depth 10,
    ''' width 8 and height 3 give 28, 22.8 and 60.9, so Escala is about 22.8 and Unidad about 0.11.
    ''' </summary>
    Private Sub Inicializar_Escala(ByVal Local As Estructura_Local)
        'EJE X (Linea)--> Bitmap_Y.Width/ Local.Profundidad_Local * factor
        'ASIGNACION UNIDAD EJES COORDENADOS
        Factor = 0.7
        Try
            Escala = CSng(System.Math.Min(Bitmap_Y.Width / Local.Profundidad_Local * Factor, System.Math.Min(Bitmap_Y.Height / (Local.Anchura_Local * 1.15) * Factor, Bitmap_Z.Height / (Local.Altura_Local * 1.15) * Factor)))
        Catch ex As Exception
            ' If the bitmap-based formula throws, the fixed sizes 312, 303 and 279 take the place
            ' of the bitmap dimensions in the same formula.
            Escala = CSng(System.Math.Min(312 / Local.Profundidad_Local * Factor, System.Math.Min(303 / (Local.Anchura_Local * 1.15) * Factor, 279 / (Local.Altura_Local * 1.15) * Factor)))
            ' Cualquier error
        End Try
        ' Unidad times Escala equals 2.5, so markers and text sized from Unidad keep the same
        ' pixel size whatever the room size.
        Unidad = 2.5 / Escala
        ' Default section extent; Preparacion_Dibujo switches it to the width for the columns
        ' view.
        Longitud = Local.Profundidad_Local
    End Sub

    ''' <summary>
    ''' Every pen and the font are passed to Liberar and rebuilt on each draw because their widths
    ''' follow the room depth and Unidad; depth 10 gives wall pens 0.04, occupied-zone pen 0.02,
    ''' diffuser and vein pens 0.2 and axis pens 0.025 world units.
    ''' </summary>
    Private Sub Inicializar_variables(ByVal Local As Estructura_Local)
        Ancho_Paredes = Local.Profundidad_Local / 250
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
        LapizBorde = New Pen(Color.DimGray, Ancho_Paredes)
        LapizVentana = New Pen(Color.DarkBlue, Ancho_Paredes)
        Lapiz_Zona_Ocupada = New Pen(Color.DarkGray, Local.Profundidad_Local / 500)
        Lapiz_Ejes = New Pen(Color.Black, Local.Profundidad_Local / 400)
        Lapiz_Difusor = New Pen(Color.Black, Local.Profundidad_Local / 50)
        Lapiz_Vena = New Pen(Color.Black, Local.Profundidad_Local / 50)
        Lapiz_A = New Pen(Color.Black, Local.Profundidad_Local / 400)
        ' The font size follows Unidad, so text tracks the marker size rather than the room size.
        TipoLetra = New Font("Verdana", Unidad * 3)
        Lapiz_Coordenadas = New Pen(Color.Black, Local.Profundidad_Local / 400)
        Lapiz_Coordenadas.EndCap = LineCap.ArrowAnchor
        Brocha_Fondo = New SolidBrush(Color_Fondo)
    End Sub

    ''' <summary>
    ''' A wall flagged in Local.Pared takes the window pen and the window-to-zone distance,
    ''' otherwise the wall pen and the wall distance; the array holds references to the shared pens,
    ''' not new pens.
    ''' </summary>
    Private Sub Determinar_Zona_Ocupada(ByVal Local As Estructura_Local)
        Dim i As Integer
        'Determinación de la zona ocupada----------------------------------------------------------------
        For i = 1 To 4
            If Local.Pared(i) Then
                Lapiz_Pared(i) = LapizVentana
                D(i) = Local.Distancia_Ventana_Zona_Ocupada
            Else
                Lapiz_Pared(i) = LapizBorde
                D(i) = Local.Distancia_Pared_Zona_Ocupada
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sets up a y-up world frame for each bitmap with the room centred in it.
    ''' </summary>
    Private Sub Preparacion_Dibujo(ByVal Local As Estructura_Local)
        Dim Anchura, Altura As Single

        Liberar(dibujo_Y)
        Liberar(dibujo_Z)
        dibujo_Y = Graphics.FromImage(Bitmap_Y)
        dibujo_Z = Graphics.FromImage(Bitmap_Z)
        ' PREPARACION DIBUJO EN PLANTA
        Anchura = Bitmap_Y.Width / Escala : Altura = Bitmap_Y.Height / Escala
        ' The negative Y scale makes y grow upwards, and the translation after it is prepended, so
        ' it applies in world units before scaling. Anchura and Altura are the bitmap size in
        ' world units; shifting by (Anchura - depth)/2 and -(Altura + width)/2 puts the room
        ' centre at the bitmap centre, e.g. world y = width/2 lands on device y = Escala*Altura/2.
        dibujo_Y.ScaleTransform(Escala, -Escala)
        dibujo_Y.TranslateTransform((Anchura - Local.Profundidad_Local) / 2, -(Altura + Local.Anchura_Local) / 2)
        dibujo_Y.Clear(Color_Fondo)
        ' PREPARACION DIBUJO EN SECCION
        Anchura = Bitmap_Z.Width / Escala : Altura = Bitmap_Z.Height / Escala
        ' Longitud must be final here because the translation below centres the section on it.
        If Local.VisualizarFilas = False Then Longitud = Local.Anchura_Local ' Anula distancia EstPared
        dibujo_Z.ScaleTransform(Escala, -Escala)
        dibujo_Z.TranslateTransform((Anchura - Longitud) / 2, -(Altura + Local.Altura_Local) / 2)
        dibujo_Z.Clear(Color_Fondo)
    End Sub

    ''' <summary>
    ''' Draws each grid diffuser at its DifusorColFil position: wall nozzles and grilles as a line
    ''' of the exterior length, round units as a filled ellipse, and other shapes as the filled
    ''' axis-aligned box around the exterior rectangle turned by the general orientation.
    ''' </summary>
    Private Sub Dibujar_Difusor_Planta(ByVal Local As Estructura_Local)
        Dim x_columna, y_linea As Integer
        Dim Angulo_Yo As Single
        Dim Campo_difusor_Y_paralelo_a_la_impulsion As Single
        Dim Difusor As Estructure_Difusor
        Dim distancia_diagonales_del_difusor_coorde_Y As Single
        Dim sen_Yo As Single
        Dim cos_Yo As Single


        'DIBUJAR Difusor Planta
        For x_columna = 1 To Local.Parametros_Impulsion_Local.N_ColumnaX
            For y_linea = 1 To Local.Parametros_Impulsion_Local.N_LineaY
                Difusor = DifusorColFil(x_columna, y_linea)
                If Local.Plantilla_Impulsion_Local.Tipo_Difusion = "Toberas de largo alcance (pared)" Or Local.Plantilla_Impulsion_Local.Tipo_Difusion = "Rejillas (pared)" Or Local.Plantilla_Impulsion_Local.Tipo_Difusion = "Rejillas (consola)" Then
                    ' In the rows view the wall unit is drawn along Y, otherwise along X, centred
                    ' on the diffuser.
                    If Local.VisualizarFilas Then
                        dibujo_Y.DrawLine(Lapiz_Difusor, Difusor.X_D, Difusor.Y_D - Local.Resultados_Impulsion_Local.Longitud_Exterior_mm / 2, Difusor.X_D, Difusor.Y_D + Local.Resultados_Impulsion_Local.Longitud_Exterior_mm / 2)
                        ''+ longitud de la tobera en planta dependerá de la tobera. (entraín)
                    Else
                        dibujo_Y.DrawLine(Lapiz_Difusor, Difusor.X_D - Local.Resultados_Impulsion_Local.Longitud_Exterior_mm / 2, Difusor.Y_D, Difusor.X_D + Local.Resultados_Impulsion_Local.Longitud_Exterior_mm / 2, Difusor.Y_D)
                    End If
                Else        'DIBUJO DEL DIFUSOR EN PLANTA CON FORMA land ÓVALO
                    Select Case Local.Plantilla_Impulsion_Local.Forma
                        Case "Circular"
                            dibujo_Y.FillEllipse(Brushes.Black, Difusor.X_D - Local.Resultados_Impulsion_Local.Longitud_Exterior_mm / 2, Difusor.Y_D - Local.Resultados_Impulsion_Local.Altura_Exterior_mm / 2, Local.Resultados_Impulsion_Local.Longitud_Exterior_mm, Local.Resultados_Impulsion_Local.Altura_Exterior_mm)
                        Case Else
                            Angulo_Yo = Local.Parametros_Impulsion_Local.Orientacion_General * Conv_Radian
                            ' Absolute values keep both box extents positive in any orientation
                            ' quadrant.
                            cos_Yo = Abs(Cosinus(Angulo_Yo))                                        'de 0 a 1
                            sen_Yo = Abs(Sinus(Angulo_Yo))
                            ' Example: height 100 and length 300 at 30 degrees give cos 0.866 and
                            ' sin 0.5, so this extent is 86.6 + 150 = 236.6 and the next one 50 +
                            ' 259.8 = 309.8; at 0 degrees they are 100 and 300.
                            distancia_diagonales_del_difusor_coorde_Y = cos_Yo * Local.Resultados_Impulsion_Local.Altura_Exterior_mm + sen_Yo * Local.Resultados_Impulsion_Local.Longitud_Exterior_mm                                    'valor de las diagonales del rectangulo que encierra a difusor de impulsión.
                            Campo_difusor_Y_paralelo_a_la_impulsion = sen_Yo * Local.Resultados_Impulsion_Local.Altura_Exterior_mm + cos_Yo * Local.Resultados_Impulsion_Local.Longitud_Exterior_mm

                            ' Linear ceiling units put the extent parallel to the orientation
                            ' along X and the other along Y; every other type swaps them.
                            If Local.Plantilla_Impulsion_Local.Tipo_Difusion = "Difusores lineales (techo)" Then
                                dibujo_Y.FillRectangle(Brushes.Black, Difusor.X_D - Campo_difusor_Y_paralelo_a_la_impulsion / 2, Difusor.Y_D - distancia_diagonales_del_difusor_coorde_Y / 2, Campo_difusor_Y_paralelo_a_la_impulsion, distancia_diagonales_del_difusor_coorde_Y)
                            Else 'Difusores de pared y suelo 
                                dibujo_Y.FillRectangle(Brushes.Black, Difusor.X_D - distancia_diagonales_del_difusor_coorde_Y / 2, Difusor.Y_D - Campo_difusor_Y_paralelo_a_la_impulsion / 2, distancia_diagonales_del_difusor_coorde_Y, Campo_difusor_Y_paralelo_a_la_impulsion)
                            End If
                    End Select
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Marks each vein whose Vmax exceeds 98 percent of Vel_max with a white disc of radius Unidad
    ''' outlined with the axis pen at its X_max, Y_max point, then adds a legend disc labelled Vmax.
    ''' With Vel_max zero or negative nothing is drawn.
    ''' </summary>
    Private Sub Dibujar_Velocidad_Max_Planta(ByVal Local As Estructura_Local)
        Dim A, Longitud_Planta, B, b1 As Single 'A y B distancias, en metros y b1 distancia en mm
        Dim x_columna, y_linea, Contador_Direcciones As Integer
        Escala_circulo = 1
        For x_columna = 1 To Local.Parametros_Impulsion_Local.N_ColumnaX
            For y_linea = 1 To Local.Parametros_Impulsion_Local.N_LineaY
                For Contador_Direcciones = 1 To Local.Plantilla_Impulsion_Local.Direcciones
                    If Local.Resultados_Impulsion_Local.Vel_max > 0 And Vena(x_columna, y_linea, Contador_Direcciones).Vmax > Local.Resultados_Impulsion_Local.Vel_max * 0.98 Then 'hemos cogido el 98% de la velocidad máxima en zona ocupada
                        dibujo_Y.FillEllipse(Brushes.White, Local.Resultados_Impulsion_Local.X_max(x_columna, y_linea, Contador_Direcciones) - Escala_circulo * Unidad, Local.Resultados_Impulsion_Local.Y_max(x_columna, y_linea, Contador_Direcciones) - Escala_circulo * Unidad, 2 * Escala_circulo * Unidad, 2 * Escala_circulo * Unidad)
                        dibujo_Y.DrawEllipse(Lapiz_Ejes, Local.Resultados_Impulsion_Local.X_max(x_columna, y_linea, Contador_Direcciones) - Escala_circulo * Unidad, Local.Resultados_Impulsion_Local.Y_max(x_columna, y_linea, Contador_Direcciones) - Escala_circulo * Unidad, 2 * Escala_circulo * Unidad, 2 * Escala_circulo * Unidad)
                    End If
                Next
            Next
        Next
        A = 7 : B = -5 : b1 = 2
        ' The legend anchor is the depth, or the mean of width and depth when the room is wider
        ' than it is deep.
        Longitud_Planta = Local.Profundidad_Local : If Local.Anchura_Local > Local.Profundidad_Local Then Longitud_Planta = (Local.Anchura_Local + Local.Profundidad_Local) / 2

        If Local.Resultados_Impulsion_Local.Vel_max > 0 Then
            ' With A = 7, B = -5 and b1 = 2 the legend disc spans x from Longitud_Planta - 35
            ' Unidad to -33 Unidad and y from -14 to -12 Unidad, below the room's y = 0 edge.
            dibujo_Y.FillEllipse(Brushes.White, (Longitud_Planta + B * A * Unidad), -1 * b1 * Unidad * A, 2 * Escala_circulo * Unidad, 2 * Escala_circulo * Unidad)
            dibujo_Y.DrawEllipse(Lapiz_Ejes, (Longitud_Planta + B * A * Unidad), -1 * b1 * Unidad * A, 2 * Escala_circulo * Unidad, 2 * Escala_circulo * Unidad)
            ' Y is flipped back so the text is not mirrored; its top at 10.5 Unidad is -10.5 in
            ' room coordinates, and it starts 1.5 Unidad right of the disc. The second flip
            ' restores the y-up frame.
            dibujo_Y.ScaleTransform(1, -1)
            dibujo_Y.DrawString("Vmax", TipoLetra, Brushes.Black, (Longitud_Planta + (0.5 * Escala_circulo + B) * A * Unidad), ((b1 - 0.5) * Unidad * A))
            dibujo_Y.ScaleTransform(1, -1)
        End If
    End Sub

    ''' <summary>
    ''' Sets the loop bounds that Dibujar_Velocidad_Max_Seccion reads. The rows view uses every
    ''' column of the row chosen in Form_Local (NumeroFilaColumna). The other view uses every row of
    ''' the chosen column. It must run before the section is drawn.
    ''' </summary>
    Private Sub Determinar_Filas_Dibujar_Seccion(ByVal Local As Estructura_Local)
        ' seno_impulsion holds the absolute Cosinus of the orientation and is compared with
        ' exactly 1 or 0, so any other value takes the else branches.
        Dim angulo_impulsion, seno_impulsion As Single
        If Local.Impulsion_Activa Then
            If Local.VisualizarFilas Then
                Primera_Columna = 1 : Contador_Columnas = Local.Parametros_Impulsion_Local.N_ColumnaX
                Primera_Fila = Local.NumeroFilaColumna : Contador_Filas = Local.NumeroFilaColumna
            Else
                Primera_Columna = Local.NumeroFilaColumna : Contador_Columnas = Local.NumeroFilaColumna
                Primera_Fila = 1 : Contador_Filas = Local.Parametros_Impulsion_Local.N_LineaY
            End If
            angulo_impulsion = Local.Parametros_Impulsion_Local.Orientacion_General * Conv_Radian  'radianes
            seno_impulsion = Abs(Cosinus(angulo_impulsion))
            Select Case Local.Plantilla_Impulsion_Local.Direcciones
                Case 1
                    ' And binds tighter than Or, so this reads: a wall type, or the rows view with
                    ' value 1, or the columns view with value 0. Wall units show direction 1 in
                    ' either view; other single-direction units are drawn only when aligned with
                    ' the view.
                    If Local.Plantilla_Impulsion_Local.Tipo_Difusion = "Rejillas (pared)" Or Local.Plantilla_Impulsion_Local.Tipo_Difusion = "Rejillas (consola)" Or Local.Plantilla_Impulsion_Local.Tipo_Difusion = "Toberas de largo alcance (pared)" Or Local.VisualizarFilas And seno_impulsion = 1 Or Not (Local.VisualizarFilas) And seno_impulsion = 0 Then ' Si no da igual, pues dirección 1
                        Numero_Direcciones = 1
                        Indice_Direcciones(1) = 1
                    Else
                        Numero_Direcciones = 0 'el difusor no va a emitir ninguna dirección. No dibujar
                    End If
                Case 2
                    ' Linear ceiling units show both directions in either view; other two-way
                    ' units show them only when aligned.
                    If Local.Plantilla_Impulsion_Local.Tipo_Difusion = "Difusores lineales (techo)" Or Local.VisualizarFilas And seno_impulsion = 1 Or Not (Local.VisualizarFilas) And seno_impulsion = 0 Then
                        Numero_Direcciones = 2
                        Indice_Direcciones(1) = 1
                        Indice_Direcciones(2) = 2
                    Else
                        Numero_Direcciones = 0 'el difusor no va a emitir ninguna dirección. No dibujar
                    End If
                Case 3
                    ' Aligned views draw directions 1 and 2; otherwise direction 3 is drawn alone.
                    If Local.VisualizarFilas And seno_impulsion = 1 Or Not (Local.VisualizarFilas) And seno_impulsion = 0 Then 'uso condiciones opuestas.O condición actual
                        Numero_Direcciones = 2
                        Indice_Direcciones(1) = 1
                        Indice_Direcciones(2) = 2
                    Else
                        Numero_Direcciones = 1
                        Indice_Direcciones(1) = 3
                    End If
                Case 4
                    ' Four-way units draw two directions, the pair 1 and 2 or 3 and 4 by the same
                    ' alignment test. A count outside 1 to 4 matches no case and leaves the
                    ' previous count and indices in place.
                    Numero_Direcciones = 2
                    If Local.VisualizarFilas And seno_impulsion = 1 Or Not (Local.VisualizarFilas) And seno_impulsion = 0 Then 'uso condiciones opuestas.O condición actual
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
    ''' Draws each diffuser of the full grid in section as a line at its Z_D height, independent of
    ''' the bounds set by Determinar_Filas_Dibujar_Seccion.
    ''' </summary>
    Private Sub Dibujar_Difusor_Seccion(ByVal Local As Estructura_Local)
        Dim columna, fila As Integer
        Dim Angulo_Z As Single
        Dim Campo_difusor_Y_paralelo_a_la_impulsion As Single
        Dim distancia_diagonales_del_difusor_coorde_Y As Single

        Dim Difusor As Estructure_Difusor
        Dim cos_Z_perp, cos_Z_paral, sen_Z_perp, sen_Z_paral As Single
        'DIBUJAR Difusor SECCION
        For columna = 1 To Local.Parametros_Impulsion_Local.N_ColumnaX
            For fila = 1 To Local.Parametros_Impulsion_Local.N_LineaY
                Difusor = DifusorColFil(columna, fila)
                If Local.Plantilla_Impulsion_Local.Tipo_Difusion = "Toberas de largo alcance (pared)" Or Local.Plantilla_Impulsion_Local.Tipo_Difusion = "Rejillas (pared)" Or Local.Plantilla_Impulsion_Local.Tipo_Difusion = "Rejillas (consola)" Then
                    ' Wall units are a line of the exterior height tilted by the installation
                    ' angle, using System.Math Cos and Sin directly.
                    cos_Z_perp = Cos(Local.Parametros_Impulsion_Local.Angulo_instalacion * Conv_Radian)   'de 0 a 1
                    sen_Z_perp = Sin(Local.Parametros_Impulsion_Local.Angulo_instalacion * Conv_Radian)
                    ' Odd and even columns mirror the tilt. Example: height 100 at 30 degrees runs
                    ' odd columns from (X+25, Z-43.3) to (X-25, Z+43.3) and even ones from (X+25,
                    ' Z+43.3) to (X-25, Z-43.3); at 0 degrees both give the same vertical segment.
                    If Truncate(columna / 2) <> columna / 2 Then
                        'Estudio por columna y no por fila como en planta.Revisar
                        dibujo_Z.DrawLine(Lapiz_Difusor, Difusor.X_D + Local.Resultados_Impulsion_Local.Altura_Exterior_mm / 2 * sen_Z_perp, Difusor.Z_D - Local.Resultados_Impulsion_Local.Altura_Exterior_mm / 2 * cos_Z_perp, Difusor.X_D - Local.Resultados_Impulsion_Local.Altura_Exterior_mm / 2 * sen_Z_perp, Difusor.Z_D + Local.Resultados_Impulsion_Local.Altura_Exterior_mm / 2 * cos_Z_perp)
                    Else
                        dibujo_Z.DrawLine(Lapiz_Difusor, Difusor.X_D + Local.Resultados_Impulsion_Local.Altura_Exterior_mm / 2 * sen_Z_perp, Difusor.Z_D + Local.Resultados_Impulsion_Local.Altura_Exterior_mm / 2 * cos_Z_perp, Difusor.X_D - Local.Resultados_Impulsion_Local.Altura_Exterior_mm / 2 * sen_Z_perp, Difusor.Z_D - Local.Resultados_Impulsion_Local.Altura_Exterior_mm / 2 * cos_Z_perp)
                    End If 'falta por incluir la longitud en algunas toberas que no sean toberas infinitas.
                Else                                                'DIBUJO DEL DIFUSOR EN SECCIÓN SI EXISTE CON FORMA DE CUADRADO/RECTANGULO Y ÓVALO
                    ' Same rotated-box extents as in the plan.
                    Angulo_Z = Local.Parametros_Impulsion_Local.Orientacion_General * Conv_Radian
                    cos_Z_paral = Abs(Cosinus(Angulo_Z))                                        'de 0 a 1
                    sen_Z_paral = Abs(Sinus(Angulo_Z))
                    distancia_diagonales_del_difusor_coorde_Y = cos_Z_paral * Local.Resultados_Impulsion_Local.Altura_Exterior_mm + sen_Z_paral * Local.Resultados_Impulsion_Local.Longitud_Exterior_mm                                    'valor de las diagonales del rectangulo que encierra a difusor de impulsión.
                    Campo_difusor_Y_paralelo_a_la_impulsion = sen_Z_paral * Local.Resultados_Impulsion_Local.Altura_Exterior_mm + cos_Z_paral * Local.Resultados_Impulsion_Local.Longitud_Exterior_mm

                    ' The width drawn is the plan extent along this section's horizontal axis, X
                    ' in the rows view and Y in the columns view, which is why linear units take
                    ' the parallel extent here and the other one below.
                    If Local.VisualizarFilas Then
                        If Local.Plantilla_Impulsion_Local.Tipo_Difusion = "Difusores lineales (techo)" Then
                            dibujo_Z.DrawLine(Lapiz_Difusor, Difusor.X_D - Campo_difusor_Y_paralelo_a_la_impulsion / 2, Difusor.Z_D, Difusor.X_D + Campo_difusor_Y_paralelo_a_la_impulsion / 2, Difusor.Z_D)
                        Else
                            dibujo_Z.DrawLine(Lapiz_Difusor, Difusor.X_D - distancia_diagonales_del_difusor_coorde_Y / 2, Difusor.Z_D, Difusor.X_D + distancia_diagonales_del_difusor_coorde_Y / 2, Difusor.Z_D)
                        End If
                    Else
                        If Local.Plantilla_Impulsion_Local.Tipo_Difusion = "Difusores lineales (techo)" Then
                            dibujo_Z.DrawLine(Lapiz_Difusor, Difusor.Y_D - distancia_diagonales_del_difusor_coorde_Y / 2, Difusor.Z_D, Difusor.Y_D + distancia_diagonales_del_difusor_coorde_Y / 2, Difusor.Z_D)
                        Else
                            dibujo_Z.DrawLine(Lapiz_Difusor, Difusor.Y_D - Campo_difusor_Y_paralelo_a_la_impulsion / 2, Difusor.Z_D, Difusor.Y_D + Campo_difusor_Y_paralelo_a_la_impulsion / 2, Difusor.Z_D)
                        End If
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Uses the bounds and direction list from Determinar_Filas_Dibujar_Seccion, so only the chosen
    ''' row or column and the listed directions get markers; with Numero_Direcciones 0 the inner
    ''' loop does not run.
    ''' </summary>
    Private Sub Dibujar_Velocidad_Max_Seccion(ByVal Local As Estructura_Local)
        Dim x_columna, y_filas, Contador_Direcciones As Integer
        Dim c As Single
        If Local.Resultados_Impulsion_Local.Vel_max > 0 Then
            For x_columna = Primera_Columna To Contador_Columnas
                For y_filas = Primera_Fila To Contador_Filas
                    For Contador_Direcciones = 1 To Numero_Direcciones
                        ' The horizontal position is X_max in the rows view and Y_max otherwise,
                        ' matching the section's horizontal axis; the vertical position is Z_max.
                        If Local.VisualizarFilas Then
                            c = Local.Resultados_Impulsion_Local.X_max(x_columna, y_filas, Indice_Direcciones(Contador_Direcciones))
                        Else
                            c = Local.Resultados_Impulsion_Local.Y_max(x_columna, y_filas, Indice_Direcciones(Contador_Direcciones))
                        End If

                        ' Same 98 percent threshold and marker size as in the plan, using the
                        ' radius Escala_circulo set there.
                        If Local.Resultados_Impulsion_Local.Vel_max > 0 And Vena(x_columna, y_filas, Indice_Direcciones(Contador_Direcciones)).Vmax > Local.Resultados_Impulsion_Local.Vel_max * 0.98 Then 'hemos cogido el 98% de la velocidad máxima en zona ocupada
                            dibujo_Z.FillEllipse(Brushes.White, c - Escala_circulo * Unidad, Local.Resultados_Impulsion_Local.Z_max(x_columna, y_filas, Indice_Direcciones(Contador_Direcciones)) - Escala_circulo * Unidad, 2 * Escala_circulo * Unidad, 2 * Escala_circulo * Unidad)
                            dibujo_Z.DrawEllipse(Lapiz_Ejes, c - Escala_circulo * Unidad, Local.Resultados_Impulsion_Local.Z_max(x_columna, y_filas, Indice_Direcciones(Contador_Direcciones)) - Escala_circulo * Unidad, 2 * Escala_circulo * Unidad, 2 * Escala_circulo * Unidad)
                        End If
                    Next
                Next
            Next
        End If
    End Sub

End Module
