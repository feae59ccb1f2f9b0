''' <summary>
''' Estimates the sound pressure level at up to two critical points of a room's occupied zone, for
''' each of the three entries of Lw_dBA_Total. Calcular_Potencia_Sonora drives the work.
''' Determinar_Puntos_Criticos fills the module-level bounds, P1, P2 and H_Critica, and
''' Calcular_Absorpcion stores A_Acustica. Each diffuser's level at each point is then computed and
''' combined as energy, and the louder point is written to Lp_dBA_Total. The helpers share state
''' only through the module fields, so they must run before the level loops.
''' </summary>
Module Module_Sonido

    ''' <summary>
    ''' Points where the level is evaluated. Determinar_Puntos_Criticos sets them and
    ''' Calcular_Potencia_Sonora reads them; P2 at (0,0) means there is no second point.
    ''' </summary>
    Public P1, P2 As System.Drawing.PointF

    ''' <summary>
    ''' Evaluation height: the central diffuser's height clamped into the occupied zone's height
    ''' range.
    ''' </summary>
    Public H_Critica As Single

    ''' <summary>
    ''' Occupied-zone bounds in plan, filled by Determinar_Puntos_Criticos and used by
    ''' Transformar_En_Punto_Critico to clamp points.
    ''' </summary>
    Dim Xmin, Xmax, Ymin, Ymax As Single


    Sub Calcular_Potencia_Sonora(ByVal local As Estructura_Local)

        ' Order matters: the points and A_Acustica must be set before the loops below read them.
        Determinar_Puntos_Criticos(local)
        Calcular_Absorpcion(local)

        With local
            Dim A As Single = .A_Acustica
            Dim Q As Integer = .Plantilla_Impulsion_Local.Sonido_Q
            Dim X1 As Single = 0, X2 As Single = 0
            Dim Lp_Izquierda(.Difusores.Count - 1, 2) As Single
            Dim Lp_Derecha(.Difusores.Count - 1, 2) As Single
            Lp_Izquierda.Initialize()
            Lp_Derecha.Initialize()
            Dim Lp_Periferico_Izquierda() As Single = New Single(2) {}
            Dim Lp_Periferico_Derecha() As Single = New Single(2) {}
            Lp_Periferico_Izquierda.Initialize()
            Lp_Periferico_Derecha.Initialize()

            For Each Difusor As Estructure_Difusor In .Difusores
                ' Straight-line distance from the diffuser outlet to P1 at height H_Critica. A
                ' zero distance makes the direct term divide by zero and give Infinity, which the
                ' cap below turns into Lw.
                X1 = ((Difusor.X_D - P1.X) ^ 2 + (Difusor.Y_D - P1.Y) ^ 2 + (H_Critica - Difusor.Z_D) ^ 2) ^ 0.5
                For j As Integer = 0 To 2
                    ' Room equation with 12.56 for 4π: a direct term falling with distance squared
                    ' plus a term 4/A that is the same everywhere in the room. Example: Lw 50, Q
                    ' 2, X1 2, A 20 gives 0.0398 + 0.2 = 0.2398, and 10·log10 of that is −6.2, so
                    ' the level is 43.8.
                    Lp_Izquierda(.Difusores.IndexOf(Difusor), j) = .Resultados_Impulsion_Local.Lw_dBA_Total(j) + 10 * Math.Log10((Q / (12.56 * X1 ^ 2)) + (4 / A))
                    ' The level at a point is capped at the emitted level Lw, which limits
                    ' diffusers very close to the point.
                    If Lp_Izquierda(.Difusores.IndexOf(Difusor), j) > .Resultados_Impulsion_Local.Lw_dBA_Total(j) Then
                        Lp_Izquierda(.Difusores.IndexOf(Difusor), j) = .Resultados_Impulsion_Local.Lw_dBA_Total(j)
                    End If
                Next
            Next

            Dim Suma_Izquierda() As Single = New Single(2) {}
            Suma_Izquierda.Initialize()

            For j As Integer = 0 To 2
                For i As Integer = 0 To .Difusores.Count - 1
                    ' Levels add as energies, not decibels: two diffusers at 40 each sum to
                    ' 2×10^4, which the next loop turns into 43.0.
                    Suma_Izquierda(j) += 10 ^ (Lp_Izquierda(i, j) / 10)
                Next
            Next j

            For J As Integer = 0 To 2
                Lp_Periferico_Izquierda(J) = 10 * Math.Log10(Suma_Izquierda(J))
            Next J

            ' Without a second point the right-side levels stay at zero in each entry, so the
            ' final Math.Max returns the left level whenever it is positive.
            If P2.X <> 0 Or P2.Y <> 0 Then
                For Each Difusor As Estructure_Difusor In .Difusores
                    X2 = ((Difusor.X_D - P2.X) ^ 2 + (Difusor.Y_D - P2.Y) ^ 2 + (H_Critica - Difusor.Z_D) ^ 2) ^ 0.5
                    For j As Integer = 0 To 2
                        Lp_Derecha(.Difusores.IndexOf(Difusor), j) = .Resultados_Impulsion_Local.Lw_dBA_Total(j) + 10 * Math.Log10((Q / (12.56 * X2 ^ 2)) + (4 / A))
                        If Lp_Derecha(.Difusores.IndexOf(Difusor), j) > .Resultados_Impulsion_Local.Lw_dBA_Total(j) Then
                            Lp_Derecha(.Difusores.IndexOf(Difusor), j) = .Resultados_Impulsion_Local.Lw_dBA_Total(j)
                        End If
                    Next
                Next

                For J As Integer = 0 To 2
                    For i As Integer = 0 To .Difusores.Count - 1
                        ' Accumulates energies in place. The next loop converts the same array
                        ' back to decibels, so the two loops must stay in this order.
                        Lp_Periferico_Derecha(J) += 10 ^ (Lp_Derecha(i, J) / 10)
                    Next
                Next

                For J As Integer = 0 To 2
                    Lp_Periferico_Derecha(J) = 10 * Math.Log10(Lp_Periferico_Derecha(J))
                Next J
            End If


            For i As Integer = 0 To 2
                ' Keeps the louder of the two central points for each entry.
                .Resultados_Impulsion_Local.Lp_dBA_Total(i) = Math.Max(Lp_Periferico_Izquierda(i), Lp_Periferico_Derecha(i))
            Next
        End With
    End Sub

    ''' <summary>
    ''' Sets the occupied-zone bounds Xmin..Ymax and the points where the sound pressure is taken:
    ''' under the central diffuser of the middle row, brought into the occupied zone, at the outlet
    ''' height brought into the zone. With an even number of columns there are two central
    ''' diffusers, P1 on the left and P2 on the right; otherwise P2 is (0,0), which counts as absent.
    ''' DifusorColFil reads Local_En_Curso, so local must be Local_En_Curso.
    ''' </summary>
    Sub Determinar_Puntos_Criticos(ByVal local As Estructura_Local)
        With local
            ' Same bounds as the jet engine: walls 1 and 3 limit X, walls 4 and 2 limit Y, and a
            ' window wall uses the window distance.
            Dim D(4) As Single
            For w = 1 To 4
                If .Pared(w) Then
                    D(w) = .Distancia_Ventana_Zona_Ocupada
                Else
                    D(w) = .Distancia_Pared_Zona_Ocupada
                End If
            Next
            Xmin = D(1)
            Xmax = .Profundidad_Local - D(3)
            Ymin = D(4)
            Ymax = .Anchura_Local - D(2)

            ' For even counts the integer division gives the left one of the two central columns.
            Dim N_Columnas As Integer = .Parametros_Impulsion_Local.N_ColumnaX
            ' Example: 4 columns gives 2, and 3 is its right twin; 5 columns gives 3, the true
            ' centre.
            Dim Columna_Central As Integer = (N_Columnas + 1) \ 2
            Dim Fila_Central As Integer = (.Parametros_Impulsion_Local.N_LineaY + 1) \ 2

            Dim Difusor As Estructure_Difusor = DifusorColFil(Columna_Central, Fila_Central)
            ' Because Min is applied last, the maximum height wins if the minimum ever exceeds it.
            H_Critica = Math.Min(Math.Max(Difusor.Z_D, .Altura_Minima_Zona_Ocupada), .Altura_Maxima_Zona_Ocupada)
            P1 = New PointF(Difusor.X_D, Difusor.Y_D)
            ' Moves P1 inside the occupied-zone rectangle, so Xmin..Ymax must already be set.
            Transformar_En_Punto_Critico(P1)

            P2 = New PointF(0, 0)
            If EsPar(N_Columnas) Then
                Difusor = DifusorColFil(Columna_Central + 1, Fila_Central)
                P2 = New PointF(Difusor.X_D, Difusor.Y_D)
                Transformar_En_Punto_Critico(P2)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Clamps each coordinate of P separately into the bounds. P is ByRef, so the caller's field
    ''' changes in place. The lower test comes first, so if Xmin exceeded Xmax a point would go to
    ''' Xmin.
    ''' </summary>
    Private Sub Transformar_En_Punto_Critico(ByRef P As PointF)
        Select Case P.X
            Case Is < Xmin
                P.X = Xmin
            Case Is > Xmax
                P.X = Xmax
        End Select

        Select Case P.Y
            Case Is < Ymin
                P.Y = Ymin
            Case Is > Ymax
                P.Y = Ymax
        End Select
    End Sub

    Private Function EsPar(ByVal Numero As Integer) As Boolean
        Dim bEsPar As Boolean
        bEsPar = False
        ' Compares the halved value with its truncation: 3/2 is 1.5 against 1, so odd; 4/2 is 2
        ' against 2, so even; zero counts as even.
        If Math.Truncate(Numero / 2) = (Numero / 2) Then
            bEsPar = True
        End If
        Return bEsPar
    End Function

    Sub Calcular_Absorpcion(ByVal local As Estructura_Local)
        With local
            ' Total area of the six faces of a box-shaped room. Example: 5 by 4 by 3 gives 30 + 24
            ' + 40 = 94.
            Dim S As Single = .Profundidad_Local * .Altura_Local * 2 + .Anchura_Local * .Altura_Local * 2 + .Profundidad_Local * .Anchura_Local * 2
            ' Absorption is S·α/(1−α), so with α 0.2 the example room gives 94·0.2/0.8 = 23.5.
            .A_Acustica = S * .Alfa_Acustica / (1 - .Alfa_Acustica)
        End With
    End Sub

End Module
