Partial Module Module3

    ''' <summary>
    ''' Dibuja el local en planta encima de las isolineas: la zona ocupada, las cuatro paredes con
    ''' el lapiz que les dio Determinar_Zona_Ocupada y los ejes X e Y graduados fuera del local.
    ''' </summary>
    Private Sub Dibujar_Local_Planta()
        With Local_En_Curso
            'Zona ocupada, a D(i) de cada pared
            dibujo_Y.DrawRectangle(Lapiz_Zona_Ocupada, D(1), D(4), .Profundidad_Local - D(1) - D(3), .Anchura_Local - D(2) - D(4))

            'Paredes: 1 en X = 0, 2 en Y = anchura, 3 en X = profundidad y 4 en Y = 0
            dibujo_Y.DrawLine(Lapiz_Pared(1), 0, 0, 0, .Anchura_Local)
            dibujo_Y.DrawLine(Lapiz_Pared(2), 0, .Anchura_Local, .Profundidad_Local, .Anchura_Local)
            dibujo_Y.DrawLine(Lapiz_Pared(3), .Profundidad_Local, 0, .Profundidad_Local, .Anchura_Local)
            dibujo_Y.DrawLine(Lapiz_Pared(4), 0, 0, .Profundidad_Local, 0)

            'Ejes: X debajo de la pared 4 e Y a la izquierda de la pared 1
            Dibujar_Ejes(dibujo_Y, .Profundidad_Local, .Anchura_Local, "X", "Y")
        End With
    End Sub

    ''' <summary>
    ''' Dibuja el local en seccion encima de las isolineas: suelo, techo, las dos paredes cortadas,
    ''' la zona ocupada entre sus alturas y los ejes graduados. La seccion mide Longitud, que va
    ''' por X en la vista de filas y por Y en la de columnas.
    ''' </summary>
    Private Sub Dibujar_Local_Seccion()
        Dim Pared_Inicio, Pared_Final As Integer
        Dim Eje As String
        With Local_En_Curso
            'En filas se cortan las paredes 1 y 3; en columnas, la 4 (Y = 0) y la 2
            If .VisualizarFilas Then
                Pared_Inicio = 1 : Pared_Final = 3 : Eje = "X"
            Else
                Pared_Inicio = 4 : Pared_Final = 2 : Eje = "Y"
            End If

            'Zona ocupada
            dibujo_Z.DrawRectangle(Lapiz_Zona_Ocupada, D(Pared_Inicio), .Altura_Minima_Zona_Ocupada, Longitud - D(Pared_Inicio) - D(Pared_Final), .Altura_Maxima_Zona_Ocupada - .Altura_Minima_Zona_Ocupada)

            'Suelo, techo y paredes
            dibujo_Z.DrawLine(LapizBorde, 0, 0, Longitud, 0)
            dibujo_Z.DrawLine(LapizBorde, 0, .Altura_Local, Longitud, .Altura_Local)
            dibujo_Z.DrawLine(Lapiz_Pared(Pared_Inicio), 0, 0, 0, .Altura_Local)
            dibujo_Z.DrawLine(Lapiz_Pared(Pared_Final), Longitud, 0, Longitud, .Altura_Local)

            'Ejes: el horizontal debajo del suelo y Z a la izquierda
            Dibujar_Ejes(dibujo_Z, Longitud, .Altura_Local, Eje, "Z")
        End With
    End Sub

    ''' <summary>
    ''' Dibuja los dos ejes graduados fuera de un dibujo de Largo por Alto: el horizontal debajo y
    ''' el vertical a la izquierda, separados Cte, con sus nombres. El paso de las marcas es el
    ''' primero de Paso_Posible (el 0 cierra la lista) que mide al menos dos veces el numero mas
    ''' largo, contando 2.5 Unidad por cifra.
    ''' </summary>
    Private Sub Dibujar_Ejes(ByVal Dibujo As Graphics, ByVal Largo As Single, ByVal Alto As Single, ByVal Eje_Horizontal As String, ByVal Eje_Vertical As String)
        Cte = 2 * Unidad
        Dibujo.DrawLine(Lapiz_Coordenadas, 0, -Cte, Largo + 4 * Unidad, -Cte)
        Dibujo.DrawLine(Lapiz_Coordenadas, -Cte, 0, -Cte, Alto + 4 * Unidad)

        Longitud_Texto = Len(CStr(Int(Math.Max(Largo, Alto)))) * 2.5 * Unidad
        I_Paso = 0
        Do While Paso_Posible(I_Paso + 1) <> 0 And Paso_Posible(I_Paso) < 2 * Longitud_Texto
            I_Paso += 1
        Loop
        Paso = Paso_Posible(I_Paso)

        ' Marcas y textos van entre los dos giros verticales, para que las letras no salgan
        ' invertidas; dentro del giro la coordenada Y cambia de signo.
        Dibujo.ScaleTransform(1, -1)
        For X1 = 0 To Int(Largo / Paso)
            Distancia = X1 * Paso
            Dibujo.DrawLine(Lapiz_A, Distancia, Cte, Distancia, Cte + Unidad)
            Dibujo.DrawString(CStr(Distancia), TipoLetra, Brushes.Black, Distancia - Len(CStr(Distancia)) * 1.25 * Unidad, Cte + Unidad)
        Next
        For X1 = 1 To Int(Alto / Paso)
            Distancia = X1 * Paso
            Dibujo.DrawLine(Lapiz_A, -Cte, -Distancia, -Cte - Unidad, -Distancia)
            Dibujo.DrawString(CStr(Distancia), TipoLetra, Brushes.Black, -Cte - Unidad - Len(CStr(Distancia)) * 2.5 * Unidad, -Distancia - 2.5 * Unidad)
        Next
        Dibujo.DrawString(Eje_Horizontal, TipoLetra, Brushes.Black, Largo + 4.5 * Unidad, Cte - 2.5 * Unidad)
        Dibujo.DrawString(Eje_Vertical, TipoLetra, Brushes.Black, -Cte - 1.25 * Unidad, -Alto - 9 * Unidad)
        Dibujo.ScaleTransform(1, -1)
    End Sub

    ''' <summary>
    ''' Colorea en planta, a lo largo de cada vena, las zonas donde la magnitud elegida por
    ''' IsoSeleccionado (velocidad, temperatura o induccion) llega a 1, 2 y 3 veces su valor base,
    ''' con Calc_Color_Iso1 a Calc_Color_Iso3. La semianchura de la zona en cada paso sale de
    ''' Abertura_Horizontal con un perfil lineal: la magnitud vale Iso(k) en el eje de la vena y 0
    ''' en el borde de la abertura. Se recorta al local.
    ''' </summary>
    Private Sub Dibujar_Isolvelocidades_Planta()
        Dim Puntos() As PointF
        Dim px, py, i, Nivel, m, k, p As Integer
        Dim Nx, Ny, Modulo, Cociente, Anchura As Single

        dibujo_Y.SetClip(New RectangleF(0, 0, Local_En_Curso.Profundidad_Local, Local_En_Curso.Anchura_Local))
        For m = 1 To 3
            ' La zona mayor se pinta primero. La induccion crece a lo largo de la vena, asi que
            ' su zona mayor es la del nivel 3.
            Nivel = m
            If Local_En_Curso.IsoSeleccionado = 2 Then Nivel = 4 - m
            Select Case Nivel
                Case 1 : Brocha.Color = Calc_Color_Iso1
                Case 2 : Brocha.Color = Calc_Color_Iso2
                Case 3 : Brocha.Color = Calc_Color_Iso3
            End Select

            For px = 1 To Parametros_Impulsion.N_ColumnaX
                For py = 1 To Parametros_Impulsion.N_LineaY
                    For i = 1 To Plantilla_Impulsion.Direcciones
                        If Vena(px, py, i) Is Nothing OrElse Vena(px, py, i).Iteraciones = 0 Then Continue For
                        With Vena(px, py, i)
                            Select Case Local_En_Curso.IsoSeleccionado
                                Case 0 : Iso = .V : Unidad_Iso = Local_En_Curso.IsoVelocidad
                                Case 1 : Iso = .T : Unidad_Iso = Local_En_Curso.IsoTemperatura
                                Case 2 : Iso = .Q : Unidad_Iso = Local_En_Curso.IsoInduccion
                            End Select

                            ' Un lado de la banda va de 0 a Iteraciones y el otro vuelve en orden
                            ' inverso, para cerrar el poligono.
                            ReDim Puntos(2 * .Iteraciones + 1)
                            Nx = 0 : Ny = 0
                            For k = 0 To .Iteraciones
                                ' Normal al tramo que llega al punto; si la vena no avanza en
                                ' planta (tras chocar con una pared) se mantiene la anterior.
                                p = Math.Max(k, 1)
                                Modulo = Math.Sqrt((.X(p) - .X(p - 1)) ^ 2 + (.Y(p) - .Y(p - 1)) ^ 2)
                                If Modulo > 0 Then
                                    Nx = -(.Y(p) - .Y(p - 1)) / Modulo
                                    Ny = (.X(p) - .X(p - 1)) / Modulo
                                End If

                                Cociente = Iso(k) / (Nivel * Unidad_Iso)
                                If Local_En_Curso.IsoSeleccionado = 2 Then Cociente = 1 / Cociente
                                Anchura = 0
                                If Cociente > 1 Then Anchura = .Abertura_Horizontal(k) * (1 - 1 / Cociente)

                                Puntos(k) = New PointF(.X(k) + Nx * Anchura, .Y(k) + Ny * Anchura)
                                Puntos(2 * .Iteraciones + 1 - k) = New PointF(.X(k) - Nx * Anchura, .Y(k) - Ny * Anchura)
                            Next
                            dibujo_Y.FillPolygon(Brocha, Puntos, Drawing2D.FillMode.Winding)
                        End With
                    Next
                Next
            Next
        Next
        dibujo_Y.ResetClip()
    End Sub

    ''' <summary>
    ''' Lo mismo que Dibujar_Isolvelocidades_Planta, en seccion y solo para las venas que eligio
    ''' Determinar_Filas_Dibujar_Seccion, que debe ir antes. La coordenada horizontal es X en la
    ''' vista de filas e Y en la de columnas; la banda usa Abertura_Vertical, perpendicular a la
    ''' vena segun Angulo_Orientacion_Vena.
    ''' </summary>
    Private Sub Dibujar_Isovelocidades_Seccion()
        Dim Puntos() As PointF
        Dim Horizontal() As Single
        Dim px, py, i, Nivel, m, k As Integer
        Dim Cociente, Anchura As Single

        dibujo_Z.SetClip(New RectangleF(0, 0, Longitud, Local_En_Curso.Altura_Local))
        For m = 1 To 3
            Nivel = m
            If Local_En_Curso.IsoSeleccionado = 2 Then Nivel = 4 - m
            Select Case Nivel
                Case 1 : Brocha.Color = Calc_Color_Iso1
                Case 2 : Brocha.Color = Calc_Color_Iso2
                Case 3 : Brocha.Color = Calc_Color_Iso3
            End Select

            For px = Primera_Columna To Contador_Columnas
                For py = Primera_Fila To Contador_Filas
                    For i = 1 To Numero_Direcciones
                        If Vena(px, py, Indice_Direcciones(i)) Is Nothing OrElse Vena(px, py, Indice_Direcciones(i)).Iteraciones = 0 Then Continue For
                        With Vena(px, py, Indice_Direcciones(i))
                            Select Case Local_En_Curso.IsoSeleccionado
                                Case 0 : Iso = .V : Unidad_Iso = Local_En_Curso.IsoVelocidad
                                Case 1 : Iso = .T : Unidad_Iso = Local_En_Curso.IsoTemperatura
                                Case 2 : Iso = .Q : Unidad_Iso = Local_En_Curso.IsoInduccion
                            End Select
                            If Local_En_Curso.VisualizarFilas Then
                                Horizontal = .X
                            Else
                                Horizontal = .Y
                            End If

                            ReDim Puntos(2 * .Iteraciones + 1)
                            For k = 0 To .Iteraciones
                                Cociente = Iso(k) / (Nivel * Unidad_Iso)
                                If Local_En_Curso.IsoSeleccionado = 2 Then Cociente = 1 / Cociente
                                Anchura = 0
                                If Cociente > 1 Then Anchura = .Abertura_Vertical(k) * (1 - 1 / Cociente)

                                Puntos(k) = New PointF(Horizontal(k) - Anchura * Math.Sin(.Angulo_Orientacion_Vena(k)), .Z(k) + Anchura * Math.Cos(.Angulo_Orientacion_Vena(k)))
                                Puntos(2 * .Iteraciones + 1 - k) = New PointF(Horizontal(k) + Anchura * Math.Sin(.Angulo_Orientacion_Vena(k)), .Z(k) - Anchura * Math.Cos(.Angulo_Orientacion_Vena(k)))
                            Next
                            dibujo_Z.FillPolygon(Brocha, Puntos, Drawing2D.FillMode.Winding)
                        End With
                    Next
                Next
            Next
        Next
        dibujo_Z.ResetClip()
    End Sub

End Module
