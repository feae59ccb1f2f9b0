' Computes the supply diffusers' sound levels and NR ratings, decides whether the jet attaches to
' the ceiling (Coanda) and its K1 correction, and lays out the diffuser grid in the room.
' Actualizar_Geometria drives the layout: it sets height limits, then fixes row and column counts,
' spacing and overlap errors, redistributing evenly when any check fails or a change is forced.
' Registrar_Coordenadas_UTD then writes X, Y and Z into every DifusorColFil entry, and drawing
' follows. All methods share Parametros_Impulsion, Resultados_Impulsion, Plantilla_Impulsion and
' Local_En_Curso. DesactivarAltura and Desactivar_Filas_ComboBox stop the control event handlers
' from writing back while code is changing the controls.
Option Explicit On
Imports e_Flow.Modulo_Estructuras

Partial Public Class Form_Impulsion
    Inherits System.Windows.Forms.Form

#Region " Cálculos "
    Public Sub Calcular_Lw()
        Dim Resultados As Modulo_Estructuras.Estructura_Resultados_Impulsion = Resultados_Impulsion
        Dim LwA_Compuerta() As Single = Parametros_Impulsion.Compuerta_Seleccionada.LwA_Compuerta
        Dim LwA_Plenum() As Single = Parametros_Impulsion.Plenum_Seleccionado.LwA_Plenum
        Dim Index As Integer = 0
        ' A single coefficient set is shared by every size, so index 0 is used; with several sets
        ' the selected size's index picks K1, K2 and K3.
        If Plantilla_Impulsion.Lista_Sonido_K1.Count <> 1 Then Index = Parametros_Impulsion.Index_Seleccionado  'usar 0 - 1er parámetro sonoro (caso de múltiples tamaños para simulr qdo no hay tamaños)
        If Plantilla_Impulsion.Tipo_Difusion = "Rejillas (pared)" Then
            ' Each unit of vertical orientation lowers the divisor by 0.004. For example, 15 gives
            ' 0.94, so K3 is divided by 0.94 and grows by about 6.4%.
            Dim factor_mal_alineamiento As Single = 1 - 0.004 * Parametros_Impulsion.Orientacion_Vertical
            For i = 0 To 2
                ' Each of the three cases i = 0..2 adds its own damper and plenum levels to the
                ' velocity and area terms. For example, K1 = 10 with Vk = 10 contributes 10 dB.
                ' The filter level is added only when a filter is defined.
                Resultados.Lw_dBA_Total(i) = (Plantilla_Impulsion.Lista_Sonido_K1(Index) * Math.Log10(Resultados.Vk) + Plantilla_Impulsion.Lista_Sonido_K2(Index) * Math.Log10(Resultados.Ak) + Plantilla_Impulsion.Lista_Sonido_K3(Index) / factor_mal_alineamiento + LwA_Compuerta(i) + LwA_Plenum(i)) + IIf(Parametros_Impulsion.Filtro_Seleccionado.Filtro_Definido, Parametros_Impulsion.Filtro_Seleccionado.LwA_Filtro, 0)
            Next
        Else
            ' Other diffusion types skip the misalignment divisor and the filter term.
            For i = 0 To 2
                Resultados.Lw_dBA_Total(i) = Plantilla_Impulsion.Lista_Sonido_K1(Index) * Math.Log10(Resultados.Vk) + Plantilla_Impulsion.Lista_Sonido_K2(Index) * Math.Log10(Resultados.Ak) + Plantilla_Impulsion.Lista_Sonido_K3(Index) + LwA_Compuerta(i) + LwA_Plenum(i)
            Next
        End If

        'Fijar Lw y Lp de Salida (Corrección en frecuencia)
        Calcular_Potencia_Sonora(Local_En_Curso)
        With Resultados_Impulsion
            For f = 0 To 2
                For b = 0 To 7
                    ' Builds an 8-band spectrum from each A-weighted total by adding the
                    ' template's band correction. Negative bands are clamped to 0.
                    .Lw_dB(b, f) = .Lw_dBA_Total(f) + Plantilla_Impulsion.Factor_Correccion_Sonido(b)
                    If .Lw_dB(b, f) < 0 Then .Lw_dB(b, f) = 0
                    .Lp_dB(b, f) = .Lp_dBA_Total(f) + Plantilla_Impulsion.Factor_Correccion_Sonido(b)
                    If .Lp_dB(b, f) < 0 Then .Lp_dB(b, f) = 0
                Next
            Next
        End With
        'Calcular Nivel Sonoro Global NR
        With Resultados_Impulsion
            Dim Lw_Ajustado(7, 2) As Single
            Dim Lp_Ajustado(7, 2) As Single
            ' Per-band slope C and offset K turn a band level into an NR value as (L - K) / C. For
            ' example, 60 dB in band 0 gives (60 - 35) / 0.79 ≈ 31.6, and in band 4 the NR equals
            ' the level itself.
            Dim C() As Single = {0.79, 0.87, 0.93, 0.974, 1, 1.015, 1.025, 1.03}
            Dim K() As Integer = {35, 22, 12, 5, 0, -4, -6, -8}
            For f = 0 To 2
                For b = 0 To 7
                    Lw_Ajustado(b, f) = (.Lw_dB(b, f) - K(b)) / C(b)
                    Lp_Ajustado(b, f) = (.Lp_dB(b, f) - K(b)) / C(b)
                Next
            Next
            For f = 0 To 2
                .Lw_NR(f) = 0
                .Lp_NR(f) = 0
                For b = 0 To 7
                    ' NR is the largest adjusted band value, rounded. Starting from 0 means
                    ' all-negative bands leave NR at 0.
                    If Lw_Ajustado(b, f) > .Lw_NR(f) Then .Lw_NR(f) = Math.Round(Lw_Ajustado(b, f))
                    If Lp_Ajustado(b, f) > .Lp_NR(f) Then .Lp_NR(f) = Math.Round(Lp_Ajustado(b, f))
                Next
            Next
        End With

        'Lw_dB_Total Lp_dB_Total
        With Resultados_Impulsion
            Dim Lw_dB_Temp() As Single = {0, 0, 0}
            Dim Lp_dB_Temp() As Single = {0, 0, 0}
            For f = 0 To 2
                For b = 0 To 7
                    ' Energy sum of the bands, 10·log10(Σ10^(L/10)). Two 50 dB bands alone give
                    ' about 53 dB. If all eight bands are clamped to 0, the total is 10·log10(8) ≈
                    ' 9 dB, never minus infinity.
                    Lw_dB_Temp(f) += (10 ^ (.Lw_dB(b, f) / 10))
                    Lp_dB_Temp(f) += (10 ^ (.Lp_dB(b, f) / 10))
                Next
                .Lw_dB_Total(f) = 10 * Math.Log10(Lw_dB_Temp(f))
                .Lp_dB_Total(f) = 10 * Math.Log10(Lp_dB_Temp(f))
            Next
        End With

        ' The footnote is shown when the damper or plenum regulates or the template is a
        ' supply-return unit. The text joins both notes with " - " only when both apply.
        Label_TextoComentario.Visible = Local_En_Curso.Parametros_Impulsion_Local.Compuerta_Seleccionada.Regulacion Or Parametros_Impulsion.Plenum_Seleccionado.Regulacion Or Plantilla_Impulsion.Impulsion_Retorno
        Label_TextoComentario.Text = "(*) " & IIf(Parametros_Impulsion.Compuerta_Seleccionada.Regulacion Or Parametros_Impulsion.Plenum_Seleccionado.Regulacion, Texto_Compuerta(ValorIdioma), "") & IIf(Plantilla_Impulsion.Impulsion_Retorno, IIf(Parametros_Impulsion.Compuerta_Seleccionada.Regulacion Or Parametros_Impulsion.Plenum_Seleccionado.Regulacion, " - ", "") & Texto_Impulsion_Retorno(ValorIdioma), "")
    End Sub
    ''' <summary>
    ''' For wall grilles and long-throw nozzles, the jet counts as attached when it points level or
    ''' upward and the gap H from the diffuser to the ceiling is at most 0.45. Then K1 comes from a
    ''' quartic in H, otherwise it is 0.9. For example, H = 0 gives 1.2695 and H = 0.45 gives about
    ''' 0.94.
    ''' </summary>
    Public Sub Calcular_Efecto_Coanda()
        With Resultados_Impulsion
            If Plantilla_Impulsion.Tipo_Difusion = "Rejillas (pared)" Then
                .Efecto_Coanda = False
                If Parametros_Impulsion.Orientacion_Horizontal + Parametros_Impulsion.Angulo_instalacion >= 0 And Local_En_Curso.Altura_Local - DifusorColFil(1, 1).Z_D <= 0.45 Then .Efecto_Coanda = True
                Dim H As Single = Local_En_Curso.Altura_Local - DifusorColFil(1, 1).Z_D
                Parametros_Impulsion.Factor_Correccion_K1 = 0.9
                If .Efecto_Coanda Then Parametros_Impulsion.Factor_Correccion_K1 = 6.60606 * H ^ 4 - 10.328 * H ^ 3 + 6.9545 * H ^ 2 - 2.3783 * H + 1.2695
            ElseIf Plantilla_Impulsion.Tipo_Difusion = "Toberas de largo alcance (pared)" Then
                .Efecto_Coanda = False
                If Parametros_Impulsion.Orientacion_Horizontal + Parametros_Impulsion.Angulo_instalacion >= 0 And Local_En_Curso.Altura_Local - DifusorColFil(1, 1).Z_D <= 0.45 Then .Efecto_Coanda = True
                Dim H As Single = Local_En_Curso.Altura_Local - DifusorColFil(1, 1).Z_D
                Parametros_Impulsion.Factor_Correccion_K1 = 0.9
                If .Efecto_Coanda Then Parametros_Impulsion.Factor_Correccion_K1 = 6.60606 * H ^ 4 - 10.328 * H ^ 3 + 6.9545 * H ^ 2 - 2.3783 * H + 1.2695
            Else
                ' All other types take attachment from Configuracion = 1 and use the polynomial's
                ' H = 0 value, 1.2695, or else 1.
                .Efecto_Coanda = Parametros_Impulsion.Configuracion = 1
                If .Efecto_Coanda Then
                    Parametros_Impulsion.Factor_Correccion_K1 = 1.2695
                Else
                    Parametros_Impulsion.Factor_Correccion_K1 = 1
                End If
            End If
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Rows are settled before columns. Each axis is redistributed when the count had to be
    ''' reduced, the limits changed, a wall or neighbour overlap exists, or Cambio is set.
    ''' Coordinates are recorded last, so they reflect the final counts and height.
    ''' </summary>
    Public Sub Actualizar_Geometria(Optional ByVal Cambio As Boolean = False) 'ZONA - ALTURA - CONJUNTO - LIMITES.
        'Altura
        Panel_Instalacion.Visible = Plantilla_Impulsion.Instalacion_Pared
        Fijar_Limites_Altura()
        'Ángulo de instalación
        Panel_AnguloInstalacion.Visible = Plantilla_Impulsion.Tipo_Difusion <> "Rejillas (consola)"
        AnguloInstalacion_NumericUpDown.Value = Parametros_Impulsion.Angulo_instalacion
        'Dirección de inyección
        Girar_Button.Visible = Plantilla_Impulsion.Tipo_Difusion = "Difusores lineales (techo)" Or Plantilla_Impulsion.Tipo_Difusion = "Difusores (techo)" And Plantilla_Impulsion.Direcciones <> 4 Or Plantilla_Impulsion.Tipo_Difusion = "Difusores (techo)" And Plantilla_Impulsion.Forma = "Rectangular"
        'Zona, altura, etc...
        Dim Asignar_Defecto As Boolean = False
        If Actualizar_Filas_ComboBox() Then Asignar_Defecto = True
        If Fijar_Limites_ABFilas() Then Asignar_Defecto = True
        If Error_Geometria_Filas() Then Asignar_Defecto = True
        If Asignar_Defecto Or Cambio Then Distribuir_Filas_Uniformemente()
        Asignar_Defecto = False
        If Actualizar_Columnas_ComboBox() Then Asignar_Defecto = True
        If Fijar_Limites_AB_Columnas() Then Asignar_Defecto = True
        If Error_Geometria_Columnas() Then Asignar_Defecto = True
        If Asignar_Defecto Or Cambio Then Distribuir_Columnas_Uniformemente()
        If Cambio Then
            ' On a forced change the starting height follows the template: top of the occupied
            ' zone, floor (0), console (1.2), or the ceiling height for anything else.
            Select Case Plantilla_Impulsion.Altura_Inicial
                Case "ZonaConfort"
                    Local_En_Curso.Parametros_Impulsion_Local.H_Dif = Local_En_Curso.Altura_Maxima_Zona_Ocupada
                Case "Suelo"
                    Local_En_Curso.Parametros_Impulsion_Local.H_Dif = 0
                Case "Consola"
                    Local_En_Curso.Parametros_Impulsion_Local.H_Dif = 1.2
                Case Else
                    Local_En_Curso.Parametros_Impulsion_Local.H_Dif = Local_En_Curso.Altura_Local
            End Select
        End If
        Registrar_Coordenadas_UTD()
        Dibujar_Geometria()
    End Sub
    Public Sub Registrar_Coordenadas_UTD()
        'Matriz de Difusores
        With Parametros_Impulsion
            ' Arrays are sized N + 1 and used from index 1, leaving element 0 unused.
            .N_Difusores_Impulsion = .N_LineaY * .N_ColumnaX
            NumeroDifusores_Label.Text = .N_Difusores_Impulsion
            Array.Resize(X_Columna, .N_ColumnaX + 1)
            X_Columna.Initialize()
            Array.Resize(Y_Linea, .N_LineaY + 1)
            Y_Linea.Initialize()
            'Coordenada "Y"
            If .N_LineaY = 1 Then
                Y_Linea(1) = .A_LineaY
            Else
                ' Several rows are centred across the room width at pitch B. For example, width 6,
                ' B = 2 and 3 rows give Ytemp = 1 and rows at 1, 3 and 5.
                Dim Ytemp As Single = (Local_En_Curso.Anchura_Local - (.B_LineaY * (.N_LineaY - 1))) / 2
                For i = 1 To .N_LineaY
                    Y_Linea(i) = Ytemp + .B_LineaY * (i - 1)
                Next
            End If
            'Coordenada "X"
            If Plantilla_Impulsion.Instalacion_Pared Then
                If .N_ColumnaX = 1 Then
                    X_Columna(1) = .A_ColumnaX
                Else
                    ' Wall-mounted columns are placed in pairs sharing one X: each even j also
                    ' fills j + 1, and the last column mirrors the first from the far wall. For
                    ' example, depth 10, B = 2 and 4 columns give Xtemp = 3 and X = 3, 5, 5, 7.
                    Dim Xtemp As Single = (Local_En_Curso.Profundidad_Local - (.B_ColumnaX * .N_ColumnaX / 2)) / 2
                    For j = 1 To .N_ColumnaX
                        If j = 1 Then
                            X_Columna(j) = Xtemp
                        ElseIf j = .N_ColumnaX Then
                            X_Columna(j) = Local_En_Curso.Profundidad_Local - Xtemp
                        ElseIf Math.Truncate(j / 2) = j / 2 Then
                            X_Columna(j) = Xtemp + .B_ColumnaX * (j / 2)
                            X_Columna(j + 1) = X_Columna(j)
                        End If
                    Next
                End If
            Else
                If .N_ColumnaX = 1 Then
                    X_Columna(1) = .A_ColumnaX
                Else
                    ' Ceiling-mounted columns are centred along the depth at pitch B, like the
                    ' rows.
                    Dim Xtemp As Single = (Local_En_Curso.Profundidad_Local - (.B_ColumnaX * (.N_ColumnaX - 1))) / 2
                    For j = 1 To .N_ColumnaX
                        X_Columna(j) = Xtemp + .B_ColumnaX * (j - 1)
                    Next
                End If
            End If

            Dim Local_Difusor As Estructure_Difusor
            'Altura
            For k = 1 To .N_ColumnaX
                For l = 1 To .N_LineaY
                    ' Estructure_Difusor is compared with Is Nothing in this class, so it is a
                    ' reference type. These assignments update the stored diffuser itself.
                    Local_Difusor = DifusorColFil(k, l)
                    Local_Difusor.X_D = X_Columna(k)
                    Local_Difusor.Y_D = Y_Linea(l)
                    Local_Difusor.Z_D = .H_Dif
                    Local_Difusor.OrientacionDif = .Orientacion_General
                Next
            Next
        End With
    End Sub
    Private Sub Crear_Difusores()
        With Parametros_Impulsion
            'Buscar difusores atípicos
            Dim Lista_Desechable As New List(Of Estructure_Difusor)
            For Each Difusor In Local_En_Curso.Difusores
                If Difusor.ColumnaX > .N_ColumnaX Or Difusor.LineaY > .N_LineaY Then
                    Lista_Desechable.Add(Difusor)
                End If
            Next
            Lista_Desechable.Clear()
            'Añadir difusores que falten
            Dim A_D As Estructure_Difusor = DifusorColFil(1, 1)
            For i_colX = 1 To .N_ColumnaX
                For j_linY = 1 To .N_LineaY
                    If DifusorColFil(i_colX, j_linY) Is Nothing Then
                        Dim Difusor_To_Add As New Estructure_Difusor(Nothing)
                        Difusor_To_Add.ColumnaX = i_colX
                        Difusor_To_Add.LineaY = j_linY
                        ' The object is added before its fields are set; being a reference, the
                        ' listed item still receives them.
                        Local_En_Curso.Difusores.Add(Difusor_To_Add)
                        Difusor_To_Add.Direcciones_Activas = A_D.Direcciones_Activas
                        Difusor_To_Add.Flujo_TurbulentoActivado = A_D.Flujo_TurbulentoActivado
                        Difusor_To_Add.Factor_Vias = A_D.Factor_Vias
                    End If
                Next
            Next
        End With
    End Sub
    Private Sub Fijar_Limites_Altura()
        ' Raised so the ValueChanged handler ignores the Maximum, Minimum and Value changes made
        ' below.
        DesactivarAltura = True
        Altura_NumericUpDown.Enabled = Plantilla_Impulsion.Instalacion_Pared
        If Plantilla_Impulsion.Instalacion_Pared Then
            ' On walls, half the exterior height projected by the installation angle must stay
            ' inside floor and ceiling. For example, at 60° the cosine is 0.5 and the margin is a
            ' quarter of the exterior height. The minimum never drops below 0.1.
            Dim Coseno As Single = Math.Round(Math.Abs(Math.Cos(Parametros_Impulsion.Angulo_instalacion * Conv_Radian)), 2)
            Altura_NumericUpDown.Maximum = Local_En_Curso.Altura_Local - Resultados_Impulsion.Altura_Exterior_mm / 2 * Coseno
            Altura_NumericUpDown.Minimum = Math.Max(Resultados_Impulsion.Altura_Exterior_mm / 2 * Coseno, 0.1)
            Parametros_Impulsion.H_Dif = Limitar(Parametros_Impulsion.H_Dif, Altura_NumericUpDown.Maximum, Altura_NumericUpDown.Minimum)
        Else
            ' Ceiling units sit at the ceiling height. The ±1 range only keeps that value inside
            ' the control's bounds.
            Altura_NumericUpDown.Maximum = Local_En_Curso.Altura_Local + 1
            Altura_NumericUpDown.Minimum = Local_En_Curso.Altura_Local - 1
            Parametros_Impulsion.H_Dif = Local_En_Curso.Altura_Local 'La altura del local cambió.
        End If
        Altura_NumericUpDown.Value = Limitar(Parametros_Impulsion.H_Dif, Altura_NumericUpDown.Maximum, Altura_NumericUpDown.Minimum)
        DesactivarAltura = False
    End Sub
    Private Sub Girar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Girar_Button.Click
        Girar_Difusores()
        ' The adjustment panel is refreshed only when visible, before redrawing this form and the
        ' room view.
        If Panel_Direccion.Visible Then Actualizar_Ajustes()
        Dibujar_Geometria()
        MiLocal.Actualizar_Formulario()
        Actualizar_Dibujo(False)
    End Sub
    Public Sub Girar_Difusores()

        ' Each click adds 90 to the general orientation. Rotation can swap which outer dimension
        ' lies along the rows, so limits and overlaps are rechecked before coordinates are
        ' recorded.
        Parametros_Impulsion.Orientacion_General = Base(Parametros_Impulsion.Orientacion_General + 90, 360)

        Dim Asignar_Defecto As Boolean = False
        If Fijar_Limites_ABFilas() Then Asignar_Defecto = True
        If Error_Geometria_Filas() Then Asignar_Defecto = True
        If Asignar_Defecto Then Distribuir_Filas_Uniformemente()
        Asignar_Defecto = False
        If Fijar_Limites_AB_Columnas() Then Asignar_Defecto = True
        If Error_Geometria_Columnas() Then Asignar_Defecto = True
        If Asignar_Defecto Then Distribuir_Columnas_Uniformemente()

        Registrar_Coordenadas_UTD()
    End Sub
    Private Sub Altura_NumericUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Altura_NumericUpDown.ValueChanged
        ' Skips changes made by Fijar_Limites_Altura itself.
        If DesactivarAltura Then Exit Sub
        ' The typed height goes straight to every diffuser's Z through Registrar_Coordenadas_UTD.
        Parametros_Impulsion.H_Dif = Altura_NumericUpDown.Value
        Registrar_Coordenadas_UTD()
        Actualizar_Dibujo(False)
    End Sub
    'Métodos posteriores ZONA - ALTURA - CONJUNTO - LIMITES.
    Private Function Error_Geometria_Filas() As Boolean 'Si se detecta una invasión a las paredes o entre difusores consecutivos, devuelve verdadero.
        Error_Geometria_Filas = False
        ' Invasion of the far wall: the last row's centre plus half a diffuser length exceeds the
        ' room width. Only column 1 is checked.
        If DifusorColFil(1, Parametros_Impulsion.N_LineaY).Y_D + Longitud_En_Filas() / 2 > Local_En_Curso.Anchura_Local Then Error_Geometria_Filas = True
        ' Overlap: the first two rows are closer than one diffuser length.
        If Parametros_Impulsion.N_LineaY > 1 Then If DifusorColFil(1, 2).Y_D - DifusorColFil(1, 1).Y_D < Longitud_En_Filas() Then Error_Geometria_Filas = True
    End Function
    Public Function Longitud_En_Filas() As Single
        Dim Longitud As Single = Resultados_Impulsion.Longitud_Exterior_mm
        If Plantilla_Impulsion.Tipo_Difusion = "Difusores lineales (techo)" Then
            ' Assigning to an Integer rounds |cos| to 0 or 1, with halves going to even. So 45°
            ' counts as 1 and uses the exterior height, while 60° (0.5) counts as 0 and keeps the
            ' length.
            Dim Sentido_Natural As Integer = Math.Abs(Math.Cos(Parametros_Impulsion.Orientacion_General * Conv_Radian))
            If Sentido_Natural > 0.1 Then Longitud = Resultados_Impulsion.Altura_Exterior_mm 'Si no son horizontales.
        End If
        If Plantilla_Impulsion.Tipo_Difusion = "Difusores (techo)" Then
            ' Ceiling diffusers use orientation + 90, so 0° keeps the length and 90° switches to
            ' the exterior height.
            Dim Sentido_MaxiDim As Integer = Math.Abs(Math.Cos((Parametros_Impulsion.Orientacion_General + 90) * Conv_Radian))
            If Sentido_MaxiDim > 0.1 Then Longitud = Resultados_Impulsion.Altura_Exterior_mm 'Si no son horizontales.
        End If
        Longitud_En_Filas = Longitud
    End Function
    Private Function Filas_Max()
        ' Rows that fit end to end across the width, capped by the whole-number width. For
        ' example, width 6.5 and length 0.6 give 10, capped to 6.
        Filas_Max = Math.Truncate(Local_En_Curso.Anchura_Local / Longitud_En_Filas)
        Dim Anchura_Truncada As Integer = Math.Truncate(Local_En_Curso.Anchura_Local)
        Filas_Max = Math.Min(Anchura_Truncada, Filas_Max)
    End Function
    Private Function Actualizar_Filas_ComboBox() As Boolean 'Si se ha modificado el número de difusores devuelve "True".
        Actualizar_Filas_ComboBox = False
        With Parametros_Impulsion
            ' Only a count above the maximum makes this return True.
            If .N_LineaY > Filas_Max Then
                .N_LineaY = Filas_Max
                Actualizar_Filas_ComboBox = True
            End If
            'Evitar que al cambiar el valor en el ComboBox, se entre en una subrutina que vuelve a leer el valor activado y lo asigna a la estructura.
            Desactivar_Filas_ComboBox = True
            Dim lList As New List(Of Integer)
            Dim kIndex As Integer
            ' Fills the list 1..Filas_Max and remembers the position of the current count. kIndex
            ' stays 0 if the count is not in the list.
            For i = 0 To Filas_Max - 1
                lList.Add(i + 1)
                If i + 1 = .N_LineaY Then kIndex = i
            Next

            NFilas_ComboBox.DataSource = lList
            NFilas_ComboBox.SelectedIndex = kIndex
            ' Reading back makes the stored count match the selected item. For example, a count of
            ' 0 selects item 1 and becomes 1.
            .N_LineaY = NFilas_ComboBox.SelectedItem
            Desactivar_Filas_ComboBox = False
        End With
    End Function
End Class
