' Places the diffuser rows and columns inside the current room and keeps the form's controls in
' step with the stored values. A is the position of the first row or column and B the spacing
' between them. Row values are measured against Anchura_Local and column values against
' Profundidad_Local, with one unit's footprint as the margin. The flags Desactivar_AB_Filas,
' Desactivar_AB_Columnas and Desactivar_Columnas_ComboBox are raised while code writes to a
' control, so its change handler does not write back into the model. When a count changes, the
' order is: create the diffusers, set the limits, distribute, then register coordinates and
' redraw.
Partial Public Class Form_Impulsion
    Inherits System.Windows.Forms.Form

#Region "32.- Configurar Geometria del local"

    ''' <summary>
    ''' Sets the allowed ranges of the row A and B controls from the room width W, the row footprint
    ''' L and the row count N. It then clamps the stored A and B to those ranges and returns True
    ''' when clamping changed either value. Example: W=6, L=0.6, N=3 gives B from 0.6 to
    ''' (6-0.6)/2=2.7, while A may be 0 to 6. With N=1, A runs from 0.3 to 5.7, so the single row's
    ''' footprint stays inside the room.
    ''' </summary>
    Private Function Fijar_Limites_ABFilas() As Boolean

        Dim Error_Geometria As Boolean = False

        With Parametros_Impulsion
            Dim A_Localvalor_Actual As Single
            Dim B_Localvalor_Actual As Single

            ' The Value assignments below would otherwise fire the row ValueChanged handlers,
            ' which would overwrite the model and redraw halfway through the update.
            Desactivar_AB_Filas = True

            'Valores de Filas
            Afilas_NumericUpDown.Enabled = (.N_LineaY = 1)
            Bfilas_NumericUpDown.Visible = (.N_LineaY > 1)
            Bfilas_Text.Visible = (.N_LineaY > 1)
            Label_mB1.Visible = (.N_LineaY > 1)

            If .N_LineaY > 1 Then

                ' The spacing is at least one footprint so adjacent rows cannot overlap. The
                ' maximum leaves half a footprint at each wall once N-1 gaps are laid out.
                Bfilas_NumericUpDown.Minimum = Longitud_En_Filas()
                Bfilas_NumericUpDown.Maximum = (Local_En_Curso.Anchura_Local - Longitud_En_Filas()) / (.N_LineaY - 1)

                Afilas_NumericUpDown.Minimum = 0
                Afilas_NumericUpDown.Maximum = Local_En_Curso.Anchura_Local

            Else

                Afilas_NumericUpDown.Minimum = Longitud_En_Filas() / 2
                Afilas_NumericUpDown.Maximum = Local_En_Curso.Anchura_Local - Longitud_En_Filas() / 2

            End If

            'Guardamos el valor actual antes de redefinirlo 
            A_Localvalor_Actual = .A_LineaY
            B_Localvalor_Actual = .B_LineaY

            ' Limitar takes the maximum before the minimum. The control is set only after
            ' clamping, so the value given to the control is already inside its range.
            .A_LineaY = Limitar(.A_LineaY, Afilas_NumericUpDown.Maximum, Afilas_NumericUpDown.Minimum)
            Afilas_NumericUpDown.Value = .A_LineaY

            If .N_LineaY > 1 Then

                ' B is clamped only with several rows; for one row the B control is hidden and its
                ' old range no longer applies.
                .B_LineaY = Limitar(.B_LineaY, Bfilas_NumericUpDown.Maximum, Bfilas_NumericUpDown.Minimum)
                Bfilas_NumericUpDown.Value = .B_LineaY

            End If

            ' Comparing with the values saved above reports whether the new limits forced a
            ' change.
            If A_Localvalor_Actual <> .A_LineaY Or B_Localvalor_Actual <> .B_LineaY Then

                Error_Geometria = True

            End If

            Desactivar_AB_Filas = False

        End With

        Return Error_Geometria

    End Function

    Private Sub NFilas_ComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles NFilas_ComboBox.SelectedIndexChanged

        ' The handler does nothing when the selection equals the current count or while the combo
        ' is being refilled. It therefore reacts only to a real change of row count.
        If Parametros_Impulsion.N_LineaY <> NFilas_ComboBox.SelectedItem And Not (Desactivar_Filas_ComboBox) Then

            'Fila seleccionada desactivada al cambiar número de elementos lineales
            Parametros_Impulsion.Difusor_Seleccionado = False

            'Actualizamos el valor con la selección
            Parametros_Impulsion.N_LineaY = CInt(NFilas_ComboBox.SelectedItem)

            'Creamos
            Crear_Difusores()

            'Fijamos los límites de valores
            Fijar_Limites_ABFilas()

            'Distribuimos uniformemente
            Distribuir_Filas_Uniformemente()

            Registrar_Coordenadas_UTD()
            Dibujar_Geometria()
            ActualizarFilaColumna_ComboBox()
            MiLocal.Actualizar_Combo_FilasColumnas()
            Actualizar_Dibujo(False)

        End If

    End Sub

    Private Sub GeometriaAuto_Button_Click(sender As Object, e As EventArgs) Handles GeometriaAuto_Button.Click

        ' Evenly redistributes both directions at once, then copies the model into the controls
        ' and redraws a single time.
        Distribuir_Columnas_Uniformemente()
        Distribuir_Filas_Uniformemente()
        Registrar_Coordenadas_UTD()

        With Parametros_Impulsion

            Afilas_NumericUpDown.Value = .A_LineaY
            ' The B controls are written only when more than one row or column exists, since they
            ' are hidden otherwise.
            If .N_LineaY > 1 Then Bfilas_NumericUpDown.Value = .B_LineaY
            Acolumnas_NumericUpDown.Value = .A_ColumnaX
            If .N_ColumnaX > 1 Then Bcolumnas_NumericUpDown.Value = .B_ColumnaX

        End With

        Dibujar_Geometria()
        Actualizar_Dibujo(False)

    End Sub

    Private Sub Afilas_NumericUpDown_ValueChanged(sender As Object, e As EventArgs) Handles Afilas_NumericUpDown.ValueChanged

        With Parametros_Impulsion

            ' Only the single-row case is handled; with several rows A follows from B in the B
            ' handler.
            If Not (Desactivar_AB_Filas) And .N_LineaY = 1 Then

                .A_LineaY = Afilas_NumericUpDown.Value

                Registrar_Coordenadas_UTD()

                Dibujar_Geometria()
                Actualizar_Dibujo(False)

            End If

        End With

    End Sub

    Private Sub Bfilas_NumericUpDown_ValueChanged(sender As Object, e As EventArgs) Handles Bfilas_NumericUpDown.ValueChanged

        With Parametros_Impulsion

            ' Changing the spacing recentres the row block: A=(W-(N-1)B)/2. Example: W=6, N=3, B=2
            ' gives A=1, so the rows sit at 1, 3 and 5.
            If Not (Desactivar_AB_Filas) And .N_LineaY > 1 Then

                .B_LineaY = Bfilas_NumericUpDown.Value
                ' The flag keeps the A handler quiet while A is pushed into its control. A is then
                ' read back from the control so the model and the control hold the same value.
                Desactivar_AB_Filas = True
                Afilas_NumericUpDown.Value = (Local_En_Curso.Anchura_Local - (.N_LineaY - 1) * .B_LineaY) / 2
                .A_LineaY = Afilas_NumericUpDown.Value
                Desactivar_AB_Filas = False

                Registrar_Coordenadas_UTD()

                Dibujar_Geometria()
                Actualizar_Dibujo(False)

            End If

        End With

    End Sub

    ''' <summary>
    ''' Spreads the rows evenly across the width. With N&gt;1, B=W/N and A=B/2; for example W=6, N=3
    ''' gives B=2 and A=1. With one row, A=W/2 centres it. Both values are clamped to the current
    ''' control limits, so these limits must already match the row count.
    ''' </summary>
    Private Sub Distribuir_Filas_Uniformemente()

        With Parametros_Impulsion

            If .N_LineaY > 1 Then

                .B_LineaY = Limitar(Local_En_Curso.Anchura_Local / .N_LineaY, Bfilas_NumericUpDown.Maximum, Bfilas_NumericUpDown.Minimum)
                .A_LineaY = Limitar((Local_En_Curso.Anchura_Local - .B_LineaY * (.N_LineaY - 1)) / 2, Afilas_NumericUpDown.Maximum, Afilas_NumericUpDown.Minimum)
                Desactivar_AB_Filas = True
                Afilas_NumericUpDown.Value = .A_LineaY
                Bfilas_NumericUpDown.Value = .B_LineaY
                Desactivar_AB_Filas = False

            Else

                .A_LineaY = Limitar(Local_En_Curso.Anchura_Local / (2 * .N_LineaY), Afilas_NumericUpDown.Maximum, Afilas_NumericUpDown.Minimum)
                Desactivar_AB_Filas = True
                Afilas_NumericUpDown.Value = .A_LineaY
                Desactivar_AB_Filas = False

            End If

        End With

    End Sub

    ''' <summary>
    ''' Returns True when the last column reaches past the room depth or the first two columns are
    ''' closer than one footprint. On walls the overhang is half the exterior height times sin of
    ''' the installation angle, with the sine rounded to two decimals. On ceilings it is half the
    ''' column footprint.
    ''' </summary>
    Private Function Error_Geometria_Columnas() As Boolean

        Dim Error_Geometria As Boolean = False

        If Plantilla_Impulsion.Instalacion_Pared Then

            If DifusorColFil(Parametros_Impulsion.N_ColumnaX, 1).X_D + (Resultados_Impulsion.Altura_Exterior_mm / 2) * Math.Round(Math.Sin(Parametros_Impulsion.Angulo_instalacion * Conv_Radian), 2) > Local_En_Curso.Profundidad_Local Then Error_Geometria = True

        Else

            If DifusorColFil(Parametros_Impulsion.N_ColumnaX, 1).X_D + (Longitud_En_Columnas() / 2) > Local_En_Curso.Profundidad_Local Then Error_Geometria = True

        End If

        If Parametros_Impulsion.N_ColumnaX > 1 Then

            If DifusorColFil(2, 1).X_D - DifusorColFil(1, 1).X_D < Longitud_En_Columnas() Then Error_Geometria = True

        End If

        Return Error_Geometria

    End Function

    ''' <summary>
    ''' On walls the allowed maximum count is picked by depth: 2 below 10, 4 below 15, and 6
    ''' otherwise. On ceilings it is the number of footprints that fit in the depth, further capped
    ''' by the whole-number depth. Example: depth 8.5 and footprint 0.6 give 14, which is capped to
    ''' 8. The function has no declared type, so its result is an Object.
    ''' </summary>
    Private Function Columnas_Max()

        With Local_En_Curso

            If Plantilla_Impulsion.Instalacion_Pared Then

                Dim Profundidad As Single = .Profundidad_Local

                If Profundidad < 10 Then

                    Columnas_Max = 2

                ElseIf Profundidad < 15 Then

                    Columnas_Max = 4

                Else

                    Columnas_Max = 6

                End If

            Else

                Columnas_Max = Math.Truncate(.Profundidad_Local / Longitud_En_Columnas)
                Columnas_Max = Math.Min(CInt(Math.Truncate(.Profundidad_Local)), Columnas_Max)

            End If

        End With

        Return Columnas_Max

    End Function

    ''' <summary>
    ''' Rebuilds the column-count list, caps the current count at the maximum and selects it. It
    ''' returns True if the count had to change.
    ''' </summary>
    Private Function Actualizar_Columnas_ComboBox() As Boolean

        Dim Error_Geometria As Boolean = False

        With Parametros_Impulsion
            Dim Lista_Numero_Columnas As List(Of Integer)
            Dim Columnas_indice As Integer

            'Forzamos que el nummero de columnas no supere el máximo
            If .N_ColumnaX > Columnas_Max() Then

                .N_ColumnaX = Columnas_Max()
                Error_Geometria = True

            End If

            ' Assigning DataSource and SelectedIndex raises SelectedIndexChanged. The flag stops
            ' that handler from recreating diffusers during the refill.
            Desactivar_Columnas_ComboBox = True

            Lista_Numero_Columnas = New List(Of Integer)
            If Not Plantilla_Impulsion.Instalacion_Pared Then

                ' On ceilings the list is 1 to the maximum count, and the selected index is the
                ' count minus one.
                For Columnas = 0 To Columnas_Max() - 1

                    Lista_Numero_Columnas.Add(Columnas + 1)
                    If Columnas + 1 = .N_ColumnaX Then Columnas_indice = Columnas
                Next

            Else

                ' On walls only 1, 2, 4 or 6 columns are offered, and 4 and 6 only for deeper
                ' rooms. Example: depth 12 gives the list 1, 2, 4, where a count of 4 selects
                ' index 2.
                Lista_Numero_Columnas.Add(1)
                Lista_Numero_Columnas.Add(2)

                If Local_En_Curso.Profundidad_Local >= 10 Then Lista_Numero_Columnas.Add(4)
                If Local_En_Curso.Profundidad_Local >= 15 Then Lista_Numero_Columnas.Add(6)

                Select Case .N_ColumnaX

                    Case 2
                        Columnas_indice = 1
                    Case 4
                        Columnas_indice = 2
                    Case 6
                        Columnas_indice = 3
                    ' Any other count falls back to index 0, which means one column, and is
                    ' reported as an error unless it was already 1.
                    Case Else
                        Columnas_indice = 0
                        If Not .N_ColumnaX = 1 Then Error_Geometria = True
                End Select

            End If

            'Actualizamos el combobox
            NColumnas_ComboBox.DataSource = Lista_Numero_Columnas
            NColumnas_ComboBox.SelectedIndex = Columnas_indice

            'Actualizamos la geometría del difusor
            .N_ColumnaX = CInt(NColumnas_ComboBox.SelectedItem)
            Desactivar_Columnas_ComboBox = False

        End With

        Return Error_Geometria

    End Function

    ''' <summary>
    ''' Returns the space one unit takes along the depth, which defaults to its exterior length.
    ''' Linear ceiling diffusers switch to the exterior height when |cos(orientation)| is below 0.1,
    ''' that is near 90 or 270 degrees. Ceiling diffusers switch when the orientation is near 0 or
    ''' 180. Wall units use a fixed 0.5.
    ''' </summary>
    Public Function Longitud_En_Columnas() As Single

        Dim Longitud_Ocupada As Single = Resultados_Impulsion.Longitud_Exterior_mm

        If Plantilla_Impulsion.Tipo_Difusion = "Difusores lineales (techo)" Then

            Dim Coseno_Orientacion As Double = Math.Abs(Math.Cos(Parametros_Impulsion.Orientacion_General * Conv_Radian))
            If Coseno_Orientacion < 0.1 Then Longitud_Ocupada = Resultados_Impulsion.Altura_Exterior_mm

        ElseIf Plantilla_Impulsion.Tipo_Difusion = "Difusores (techo)" Then

            Dim Coseno_Orientacion_90 As Double = Math.Abs(Math.Cos((Parametros_Impulsion.Orientacion_General + 90) * Conv_Radian))
            If Coseno_Orientacion_90 < 0.1 Then Longitud_Ocupada = Resultados_Impulsion.Altura_Exterior_mm

        ElseIf Plantilla_Impulsion.Instalacion_Pared Then

            Longitud_Ocupada = 0.5

        End If

        Return Longitud_Ocupada

    End Function

    ''' <summary>
    ''' Sets the column A and B ranges and clamps the stored values, in the same way as for rows. It
    ''' returns True if clamping moved A or B.
    ''' </summary>
    Private Function Fijar_Limites_AB_Columnas() As Boolean

        Dim Error_Geometria As Boolean = False

        Desactivar_AB_Columnas = True

        ' The depth the tilted unit's tip takes from the wall: half the exterior height times
        ' |sin(angle)|, rounded to two decimals. Example: height 0.4 and angle 30 give
        ' 0.2*0.5=0.1.
        Dim Hueco_Pared_Punta As Single = Resultados_Impulsion.Altura_Exterior_mm / 2 * Math.Round(Math.Abs(Math.Sin(Parametros_Impulsion.Angulo_instalacion * Conv_Radian)), 2)

        'Valores de columnas
        Bcolumnas_NumericUpDown.Visible = Parametros_Impulsion.N_ColumnaX > 1
        Bcolumnas_Text.Visible = Parametros_Impulsion.N_ColumnaX > 1
        Label_mB2.Visible = Parametros_Impulsion.N_ColumnaX > 1

        If Parametros_Impulsion.N_ColumnaX = 1 Then

            Bcolumnas_NumericUpDown.Minimum = 0
            Bcolumnas_NumericUpDown.Maximum = Local_En_Curso.Profundidad_Local

        Else

            If Plantilla_Impulsion.Instalacion_Pared Then

                Bcolumnas_NumericUpDown.Minimum = Math.Round(2 * Longitud_En_Columnas() - 0.05, 1)
                ' On walls the spacing is spread over N/2 positions, and the tip clearance is
                ' reserved at both ends. Example: depth 12, N=4 and clearance 0.1 give
                ' (12-0.2)/2=5.9.
                Bcolumnas_NumericUpDown.Maximum = Math.Round((Local_En_Curso.Profundidad_Local - 2 * Hueco_Pared_Punta) / (Parametros_Impulsion.N_ColumnaX / 2), 1)

            Else

                Bcolumnas_NumericUpDown.Minimum = Math.Round(Longitud_En_Columnas(), 1)
                ' On ceilings the rule matches the rows: at least one footprint between columns,
                ' and at most the depth minus one footprint shared over N-1 gaps.
                Bcolumnas_NumericUpDown.Maximum = Math.Round((Local_En_Curso.Profundidad_Local - Longitud_En_Columnas()) / (Parametros_Impulsion.N_ColumnaX - 1), 1)

            End If

        End If

        ' A may never be smaller than the tip clearance on walls or half a footprint on ceilings.
        ' The upper limit is tightened only for a single column, which must fit entirely inside
        ' the room.
        If Plantilla_Impulsion.Instalacion_Pared Then

            Acolumnas_NumericUpDown.Minimum = Hueco_Pared_Punta
            If Parametros_Impulsion.N_ColumnaX = 1 Then
                Acolumnas_NumericUpDown.Maximum = Math.Round(Local_En_Curso.Profundidad_Local - Longitud_En_Columnas(), 1)
            Else
                Acolumnas_NumericUpDown.Maximum = Math.Round(Local_En_Curso.Profundidad_Local, 1)
            End If

        Else

            Acolumnas_NumericUpDown.Minimum = Math.Round(Longitud_En_Columnas() / 2, 1)
            If Parametros_Impulsion.N_ColumnaX = 1 Then
                Acolumnas_NumericUpDown.Maximum = Math.Round(Local_En_Curso.Profundidad_Local - Longitud_En_Columnas() / 2, 1)
            Else
                Acolumnas_NumericUpDown.Maximum = Math.Round(Local_En_Curso.Profundidad_Local, 1)
            End If

        End If

        Dim A_Localvalor_Actual As Single = Parametros_Impulsion.A_ColumnaX
        Dim B_Localvalor_Actual As Single = Parametros_Impulsion.B_ColumnaX

        Parametros_Impulsion.B_ColumnaX = Limitar(Parametros_Impulsion.B_ColumnaX, Bcolumnas_NumericUpDown.Maximum, Bcolumnas_NumericUpDown.Minimum)
        Bcolumnas_NumericUpDown.Value = Parametros_Impulsion.B_ColumnaX

        Parametros_Impulsion.A_ColumnaX = Limitar(Parametros_Impulsion.A_ColumnaX, Acolumnas_NumericUpDown.Maximum, Acolumnas_NumericUpDown.Minimum)
        Acolumnas_NumericUpDown.Value = Parametros_Impulsion.A_ColumnaX

        ' A can be edited only for one column; with more columns the B handler derives A.
        Acolumnas_NumericUpDown.Enabled = (Parametros_Impulsion.N_ColumnaX = 1)

        If A_Localvalor_Actual <> Parametros_Impulsion.A_ColumnaX Or B_Localvalor_Actual <> Parametros_Impulsion.B_ColumnaX Then

            Error_Geometria = True

        End If

        Desactivar_AB_Columnas = False

        Return Error_Geometria

    End Function

    Private Sub NColumnas_ComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles NColumnas_ComboBox.SelectedIndexChanged

        ' Mirrors the row-count handler: it reacts only to a real change while the combo is not
        ' being refilled. It then creates the diffusers, sets the limits and distributes, in that
        ' order.
        If Parametros_Impulsion.N_ColumnaX <> NColumnas_ComboBox.SelectedItem And Not (Desactivar_Columnas_ComboBox) Then

            'Fila seleccionada desactivada al cambiar número de elementos lineales
            Parametros_Impulsion.Difusor_Seleccionado = False

            'Actualizamos el valor con la selección
            Parametros_Impulsion.N_ColumnaX = CInt(NColumnas_ComboBox.SelectedItem)

            'Creamos
            Crear_Difusores()

            'Fijamos los límites de valores
            Fijar_Limites_AB_Columnas()

            'Distribuimos uniformemente
            Distribuir_Columnas_Uniformemente()

            Registrar_Coordenadas_UTD()
            Dibujar_Geometria()
            ActualizarFilaColumna_ComboBox()
            MiLocal.Actualizar_Combo_FilasColumnas()
            Actualizar_Dibujo(False)

        End If

    End Sub

    Private Sub Acolumnas_NumericUpDown_ValueChanged(sender As Object, e As EventArgs) Handles Acolumnas_NumericUpDown.ValueChanged

        ' The column count is not checked here; for several columns the control is disabled, so
        ' only code writes it, and that code raises the flag first.
        If Not (Desactivar_AB_Columnas) Then

            With Parametros_Impulsion

                .A_ColumnaX = Acolumnas_NumericUpDown.Value
                Registrar_Coordenadas_UTD()
                Dibujar_Geometria()
                Actualizar_Dibujo(False)

            End With

        End If

    End Sub

    Private Sub Bcolumnas_NumericUpDown_ValueChanged(sender As Object, e As EventArgs) Handles Bcolumnas_NumericUpDown.ValueChanged

        If Not (Desactivar_AB_Columnas) Then

            With Parametros_Impulsion

                .B_ColumnaX = Bcolumnas_NumericUpDown.Value

                ' A is recomputed to centre the columns. Walls use N/2 spacings and ceilings use
                ' N-1. Example: a ceiling with depth 10, N=4 and B=2.5 gives A=(10-7.5)/2=1.25.
                If Plantilla_Impulsion.Instalacion_Pared Then

                    .A_ColumnaX = (Local_En_Curso.Profundidad_Local - (.N_ColumnaX / 2) * .B_ColumnaX) / 2

                Else

                    .A_ColumnaX = (Local_En_Curso.Profundidad_Local - (.N_ColumnaX - 1) * .B_ColumnaX) / 2

                End If

                ' Only the lower limit is enforced here, which keeps the first column clear of the
                ' wall.
                If .A_ColumnaX < Acolumnas_NumericUpDown.Minimum Then .A_ColumnaX = Acolumnas_NumericUpDown.Minimum

                Desactivar_AB_Columnas = True

                Acolumnas_NumericUpDown.Value = .A_ColumnaX

                Desactivar_AB_Columnas = False

                Registrar_Coordenadas_UTD()
                Dibujar_Geometria()
                Actualizar_Dibujo(False)

            End With

        End If

    End Sub

    ''' <summary>
    ''' Spreads the columns evenly along the depth. On walls A starts at 0, is then raised to the
    ''' tip-clearance minimum by the clamp below, and B=D/(N/2); for example D=12, N=4 gives B=6. On
    ''' ceilings B=D/N and A=B/2, for example D=10, N=4 gives B=2.5 and A=1.25, or A=D/2 for a
    ''' single column.
    ''' </summary>
    Private Sub Distribuir_Columnas_Uniformemente()

        With Parametros_Impulsion

            If Plantilla_Impulsion.Instalacion_Pared Then

                If .N_ColumnaX = 1 Then

                    .A_ColumnaX = 0

                Else

                    .B_ColumnaX = Local_En_Curso.Profundidad_Local / (.N_ColumnaX / 2)
                    .A_ColumnaX = 0

                End If

            Else

                If .N_ColumnaX = 1 Then

                    .A_ColumnaX = Local_En_Curso.Profundidad_Local / 2

                Else

                    .B_ColumnaX = Local_En_Curso.Profundidad_Local / .N_ColumnaX
                    .A_ColumnaX = (Local_En_Curso.Profundidad_Local - (.N_ColumnaX - 1) * .B_ColumnaX) / 2

                End If

            End If

            Desactivar_AB_Columnas = True

            ' .A_ColumnaX and .B_ColumnaX are clamped to the control limits and the controls
            ' show the stored values.
            .A_ColumnaX = Limitar(.A_ColumnaX, Acolumnas_NumericUpDown.Maximum, Acolumnas_NumericUpDown.Minimum)
            Acolumnas_NumericUpDown.Value = .A_ColumnaX

            ' For a single column B is unused and its control hidden, so it is left as it is.
            If Not .N_ColumnaX = 1 Then
                .B_ColumnaX = Limitar(.B_ColumnaX, Bcolumnas_NumericUpDown.Maximum, Bcolumnas_NumericUpDown.Minimum)
                Bcolumnas_NumericUpDown.Value = .B_ColumnaX
            End If

            Desactivar_AB_Columnas = False

        End With

    End Sub

    ''' <summary>
    ''' Renders the geometry twice with different options, once into the on-screen bitmap and once
    ''' into the report bitmap. It shows the first one and saves both to their paths.
    ''' </summary>
    Public Sub Dibujar_Geometria()

        With Local_En_Curso

            'Dibujamos la imagen de geometria
            Dibujo_Geo(False, .BitMap_Geometria, False, True, False)
            Dibujo_Geo(False, .BitMap_Geometria_Report, False, False, False)

            'Actualizamos bitmap
            Geometria_Planta_XY_PictureBox.Image = .BitMap_Geometria

            'Guardamos imagen
            GuardarImagen(.BitMap_Geometria, .Ruta_Geometria)
            GuardarImagen(.BitMap_Geometria_Report, .Ruta_Geometria_Report)

        End With

    End Sub

    Private Sub AnguloInstalacion_NumericUpDown_ValueChanged(sender As Object, e As EventArgs) Handles AnguloInstalacion_NumericUpDown.ValueChanged

        ' The angle changes the wall tip clearance, so the column limits are recalculated. If that
        ' moved A or B, or the columns no longer fit, they are redistributed evenly.
        Parametros_Impulsion.Angulo_instalacion = AnguloInstalacion_NumericUpDown.Value

        'Fijamos límites de valores
        Dim Error_Geometria As Boolean = False
        If Fijar_Limites_AB_Columnas() Then Error_Geometria = True
        If Error_Geometria_Columnas() Then Error_Geometria = True
        If Error_Geometria Then Distribuir_Columnas_Uniformemente()

        Registrar_Coordenadas_UTD()
        Dibujar_Geometria()
        Actualizar_Dibujo(False)

    End Sub

    Private Sub Ampliar_Label_Click(sender As Object, e As EventArgs) Handles Ampliar_Label.Click

        ' Opens the enlarged view of the geometry drawing.
        Ampliar_Dibujo("Difusion-Geometria")

    End Sub

#End Region

End Class
