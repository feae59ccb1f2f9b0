' Computes a return-air terminal's outer size, effective area Ak, face velocity Vk, pressure drop
' and sound levels from the chosen nominal length and height, and writes them to the form's
' labels. Inputs are kept in Parametros_Retorno, template coefficients in Plantilla_Retorno,
' results in Resultados_Retorno and room data in Local_En_Curso. A length change rebuilds the
' height list, reselects the previous height and recalculates; a height or unit-count change only
' recalculates. Calcular_Formulario fixes the order: flow per unit, length, height, Ak, Vk, dP,
' then Lw and Lp, then the labels. Ignorar_Cambios_L_H and Desactivar_Calculo suppress the change
' handlers while lists are filled or calculation is off.
Partial Public Class Form_Retorno
    Inherits System.Windows.Forms.Form

#Region "Dimensiones"
    ''' <summary>
    ''' Refills the height combo with the template's heights, keeping only those not above a maximum
    ''' that grows linearly with the current nominal length. When the template disables height, the
    ''' combo is left as it is and only the flag is reset.
    ''' </summary>
    Private Sub Actualizar_Altura()
        Dim Plantilla_Retorno2 As Estructura_Plantilla_Retorno = Plantilla_Retorno

        If Not Plantilla_Retorno2.Altura_Desactivada_Retorno Then
            Altura_Nominal_ComboBox.Enabled = True
            Altura_Nominal_ComboBox.Visible = True

            Altura_Texto_Label.Text = Plantilla_Retorno2.Altura_Texto_Retorno(ValorIdioma)

            If Plantilla_Retorno2.Altura_Unidad_Retorno <> "" Then
                UnidadAltura_Label.Text = Plantilla_Retorno2.Altura_Unidad_Retorno.ToString
            End If

            Dim Longitud_Maxima As Single = 10000 'Longitud máxima soportada

            'Longitud del conducto iterado y normalizado
            Dim Encuentra_Longitud_Nominal As Boolean = False
            ' Checks that the stored nominal length is still one of the combo's items before it is
            ' used for the limit.
            For Each Longitud In Longitud_Nominal_ComboBox.Items
                If Parametros_Retorno.Longitud_Nominal_Retorno = Longitud Then Encuentra_Longitud_Nominal = True
            Next
            ' Maximum height = Condicion_A · length + Condicion_B. For example, A = 1, B = 0 and
            ' length 600 allow heights up to 600. If the stored length is zero or not listed, the
            ' first combo item is used instead, so the length combo must hold at least one item
            ' here.
            If Parametros_Retorno.Longitud_Nominal_Retorno <> 0 And Encuentra_Longitud_Nominal = True Then
                Longitud_Maxima = Plantilla_Retorno2.Condicion_A * Parametros_Retorno.Longitud_Nominal_Retorno + Plantilla_Retorno2.Condicion_B
            Else
                Longitud_Maxima = Plantilla_Retorno2.Condicion_A * Longitud_Nominal_ComboBox.Items(0) + Plantilla_Retorno2.Condicion_B
            End If

            ' Generated mode applies when there is no explicit list and a nonzero step. The
            ' quotient is assigned to an Integer, so a step that does not divide the range evenly
            ' is rounded, not truncated.
            If Plantilla_Retorno2.Altura_Lista_Retorno = "" And Plantilla_Retorno2.Altura_Paso_Retorno <> 0 Then
                'Generar lista

                Dim Iteraciones As Integer = (Plantilla_Retorno2.Altura_Max_Retorno - Plantilla_Retorno2.Altura_Min_Retorno) / Plantilla_Retorno2.Altura_Paso_Retorno

                'Genera lista todas las alturas posibles en ese ámbito
                Dim valor_altura As Integer
                Dim Array_Altura_Normalizada As New List(Of Integer)
                ' With min 100, max 500 and step 100 there are 4 iterations and i runs 0..4,
                ' giving 100, 200, 300, 400 and 500. Values above Longitud_Maxima are dropped, so
                ' a maximum of 350 leaves 100, 200 and 300.
                For i = 0 To Iteraciones Step 1
                    valor_altura = Plantilla_Retorno2.Altura_Min_Retorno + i * Plantilla_Retorno2.Altura_Paso_Retorno
                    If valor_altura <= Longitud_Maxima Then Array_Altura_Normalizada.Add(valor_altura)
                Next

                'Rellenamos Altura_Nominal_ComboBox con todas las alturas normalizadas en el rango
                Ignorar_Cambios_L_H = True
                ' Setting DataSource can raise SelectedIndexChanged on the height combo. The flag
                ' set just before makes Altura_ComboBox_SelectedIndexChanged skip recalculation
                ' while the list is being replaced.
                Altura_Nominal_ComboBox.DataSource = Array_Altura_Normalizada.ToList()

            ElseIf Plantilla_Retorno2.Altura_Lista_Retorno <> "" Then
                ' Explicit mode reads a slash-separated string such as "200/300/400". Characters
                ' are collected until each "/", and each collected number is converted and kept
                ' only if it does not exceed Longitud_Maxima.
                Dim Tamano_Lista As Integer = Plantilla_Retorno2.Altura_Lista_Retorno.Length
                Dim Signo As String = ""
                Dim Numero As String = ""
                Dim Numero_Alturas As Integer = 0
                For i = 0 To Tamano_Lista - 1
                    Signo = Plantilla_Retorno2.Altura_Lista_Retorno(i)
                    If Signo = "/" Then Numero_Alturas = Numero_Alturas + 1
                Next

                Dim Array_Altura_Normalizada As New List(Of Integer)
                Numero_Alturas = 0

                For i = 0 To Tamano_Lista - 1
                    Signo = Plantilla_Retorno2.Altura_Lista_Retorno(i)
                    If Signo <> "/" Then
                        Numero = Numero + Signo
                    Else
                        If CDbl(Simple(Numero, False)) <= Longitud_Maxima Then Array_Altura_Normalizada.Add(Simple(Numero, False))
                        Numero = ""
                        Numero_Alturas = Numero_Alturas + 1
                    End If
                Next

                ' The text after the last slash has no closing "/", so the final number is checked
                ' and added here. "200/300/400" with a maximum of 350 yields 200 and 300.
                If CDbl(Simple(Numero, False)) <= Longitud_Maxima Then Array_Altura_Normalizada.Add(Simple(Numero, False))

                Ignorar_Cambios_L_H = True
                Altura_Nominal_ComboBox.DataSource = Array_Altura_Normalizada.ToList()

            End If
        End If

        ' Cleared on every path, including when height is disabled, so later user changes to the
        ' height combo trigger recalculation again.
        Ignorar_Cambios_L_H = False
    End Sub

    ''' <summary>
    ''' Runs only for a real change of length. When height is enabled, it rebuilds the height list
    ''' for the new length, tries to keep the previously chosen height, then recalculates length,
    ''' height and the whole form.
    ''' </summary>
    Private Sub Longitud_ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Longitud_Nominal_ComboBox.SelectedIndexChanged

        If Not Ignorar_Cambios_L_H Then

            If Not Parametros_Retorno.Longitud_Nominal_Retorno = Longitud_Nominal_ComboBox.Text Then

                Parametros_Retorno.Longitud_Nominal_Retorno = Longitud_Nominal_ComboBox.Text

                Dim Maximo_Longitud As Integer = 0
                Dim Maximo_Altura As Integer = 0
                If Not Plantilla_Retorno.Altura_Desactivada_Retorno Then

                    Actualizar_Altura()

                    Maximo_Longitud = 0
                    Maximo_Altura = 0
                    ' Finds the position of the previous height in the new list. Maximo_Longitud
                    ' holds the found index and Maximo_Altura is the running position. If the old
                    ' height was filtered out, the index stays 0 and the first height is selected.
                    For Each Altura In Altura_Nominal_ComboBox.Items
                        If Parametros_Retorno.Altura_Nominal_Retorno = Altura Then Maximo_Longitud = Maximo_Altura
                        Maximo_Altura = Maximo_Altura + 1

                    Next

                    Altura_Nominal_ComboBox.SelectedIndex = Maximo_Longitud
                    ' Stores the height actually selected, which may differ from the previous one
                    ' when it is no longer in the list.
                    Parametros_Retorno.Altura_Nominal_Retorno = Altura_Nominal_ComboBox.SelectedItem

                End If

                If Not Desactivar_Calculo Then
                    Calcular_Longitud()
                    Calcular_Altura()
                    Calcular_Formulario()
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' A height change affects only the height and everything derived from it, so the length is not
    ''' recalculated here beyond what Calcular_Formulario does.
    ''' </summary>
    Private Sub Altura_ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Altura_Nominal_ComboBox.SelectedIndexChanged

        If Not Ignorar_Cambios_L_H Then
            If Not Desactivar_Calculo Then
                Calcular_Altura()
                Calcular_Formulario()
            End If
        End If

    End Sub

#End Region

#Region "Calculos"

    ''' <summary>
    ''' Outer length in mm = (nominal + B) · A, rounded to one decimal. With nominal 600, B = 25 and
    ''' A = 1, the result is 625.0.
    ''' </summary>
    Private Sub Calcular_Longitud()

        With Parametros_Retorno
            Resultados_Retorno.Longitud_Exterior_mm_Retorno = Math.Round((.Longitud_Nominal_Retorno + Plantilla_Retorno.Longitud_Nominal_Real_B_Retorno) * Plantilla_Retorno.Longitud_Nominal_Real_A_Retorno, 1)
        End With

    End Sub

    ''' <summary>
    ''' When height is disabled, the nominal height is taken from the length combo, so Ak formulas
    ''' that use height still get a value.
    ''' </summary>
    Private Sub Calcular_Altura()
        If Not Plantilla_Retorno.Altura_Desactivada_Retorno Then
            Parametros_Retorno.Altura_Nominal_Retorno = Altura_Nominal_ComboBox.Text
        Else
            Parametros_Retorno.Altura_Nominal_Retorno = Longitud_Nominal_ComboBox.Text
        End If

        Dim Plantilla As Estructura_Plantilla_Retorno = Plantilla_Retorno

        Select Case Plantilla.Forma_Retorno
            Case "Rectangular"
                ' Only rectangular faces use the height combo. Circular and square faces copy the
                ' outer length, which relies on Calcular_Longitud having run first, as it does in
                ' Calcular_Formulario. Any other shape keeps the previous value before rounding.
                Resultados_Retorno.Altura_Exterior_mm_Retorno = (Altura_Nominal_ComboBox.Text + Plantilla.Altura_Nominal_Real_B_Retorno) * Plantilla.Altura_Nominal_Real_A_Retorno
            Case "Circular"
                Resultados_Retorno.Altura_Exterior_mm_Retorno = Resultados_Retorno.Longitud_Exterior_mm_Retorno
            Case "Cuadrada"
                Resultados_Retorno.Altura_Exterior_mm_Retorno = Resultados_Retorno.Longitud_Exterior_mm_Retorno
        End Select
        Resultados_Retorno.Altura_Exterior_mm_Retorno = Math.Round(Resultados_Retorno.Altura_Exterior_mm_Retorno, 1)

    End Sub

    ''' <summary>
    ''' The order matters: Vk needs QporDif and Ak, dP needs Vk, and Lw needs Vk and Ak. Ak also
    ''' reads the nominal height that Calcular_Altura stores.
    ''' </summary>
    Public Sub Calcular_Formulario(Optional ByVal Para_Imprimir As Boolean = False)
        If Not Desactivar_Calculo Then
            Calcular_Caudal_Por_Difusor()

            'Geometría
            Calcular_Longitud()
            Calcular_Altura()

            'Areas
            Calcular_Ak()

            'Velocidad
            Calcular_Vk()

            'Incremento de presión debido a elementos dinámicos y geometría del conducto
            Calcular_dP()

            'Potencia sonora
            Calcular_Lw()

            Rellenar_resultados(Para_Imprimir)
        End If
    End Sub

    Private Sub Calcular_Caudal_Por_Difusor()
        With Resultados_Retorno
            ' Total room return flow is split evenly over the number of units.
            .QporDif_Retorno = Local_En_Curso.Q_Total_Retorno / Parametros_Retorno.Numero_Difusores_Retorno
        End With
    End Sub

    Private Sub Calcular_Ak()
        Dim Plantilla As Estructura_Plantilla_Retorno = Plantilla_Retorno
        Dim valor_Ak As String

        ' Selects how Ak is derived from the template. An unrecognised mode leaves Ak_Retorno at
        ' its previous value.
        valor_Ak = Plantilla.Ak_Variables_Retorno
        If valor_Ak = "Longitud" Then
            ' Square of a linear function of length. With A = 0.001, B = 0 and length 600 this
            ' gives 0.6² = 0.36.
            Resultados_Retorno.Ak_Retorno = (Plantilla.Ak_Longitud_A_Retorno * Parametros_Retorno.Longitud_Nominal_Retorno + Plantilla.Ak_Longitud_B_Retorno) ^ 2
        ElseIf valor_Ak = "Altura" Then
            Resultados_Retorno.Ak_Retorno = (Plantilla.Ak_Altura_A_Retorno * (Parametros_Retorno.Altura_Nominal_Retorno + Plantilla.Ak_Altura_B_Retorno))
        ElseIf valor_Ak = "Longitud y altura" Then
            ' Product of a linear length term and a linear height term. The next mode adds the two
            ' terms instead.
            Resultados_Retorno.Ak_Retorno = Plantilla.Ak_Longitud_A_Retorno * (Parametros_Retorno.Longitud_Nominal_Retorno + Plantilla.Ak_Longitud_B_Retorno) * Plantilla.Ak_Altura_A_Retorno * (Parametros_Retorno.Altura_Nominal_Retorno + Plantilla.Ak_Altura_B_Retorno)
        ElseIf valor_Ak = "Longitud y altura (suma)" Then
            Resultados_Retorno.Ak_Retorno = Plantilla.Ak_Longitud_A_Retorno * (Parametros_Retorno.Longitud_Nominal_Retorno + Plantilla.Ak_Longitud_B_Retorno) + Plantilla.Ak_Altura_A_Retorno * (Parametros_Retorno.Altura_Nominal_Retorno + Plantilla.Ak_Altura_B_Retorno)
        ElseIf valor_Ak = "Lista longitud y altura" Then
            Dim Indice_Longitud, Indice_Altura, Ak_Cantidad_Alturas As Integer

            Indice_Longitud = Longitud_Nominal_ComboBox.SelectedIndex
            Indice_Altura = Altura_Nominal_ComboBox.SelectedIndex
            Ak_Cantidad_Alturas = Contar_Alturas_Plantilla()

            ' Ak_Lista_Retorno is read as a table ordered by length, then by height. With 4
            ' heights in the template, length index 2 and height index 1 give entry 2·4 + 1 = 9.
            ' The list must hold one entry for every length and height pair.
            Resultados_Retorno.Ak_Retorno = Plantilla.Ak_Lista_Retorno(Indice_Longitud * Ak_Cantidad_Alturas + Indice_Altura)

        ElseIf valor_Ak = "Lista longitud" Then
            Dim Indice_Longitud As Integer

            Indice_Longitud = Longitud_Nominal_ComboBox.SelectedIndex

            ' These list modes index Ak_Lista_Retorno directly by the combo position, so the list
            ' order must match the combo order.
            Resultados_Retorno.Ak_Retorno = Plantilla.Ak_Lista_Retorno(Indice_Longitud)

        ElseIf valor_Ak = "Lista altura" Then
            Dim Indice_Altura As Integer

            Indice_Altura = Altura_Nominal_ComboBox.SelectedIndex

            Resultados_Retorno.Ak_Retorno = Plantilla.Ak_Lista_Retorno(Indice_Altura)

        ElseIf valor_Ak = "BLRA68" Then
            ' Lengths and heights are divided by 1000 before multiplying, and the area is scaled
            ' by a factor that grows with height.
            Resultados_Retorno.Ak_Retorno = (((Parametros_Retorno.Longitud_Nominal_Retorno) / 1000) * ((Parametros_Retorno.Altura_Nominal_Retorno) / 1000) * ((21.174 * ((Parametros_Retorno.Altura_Nominal_Retorno) ^ 0.124)) / 100))
        End If
    End Sub

    ''' <summary>
    ''' Counts the template's heights before the length-based filtering in Actualizar_Altura, so
    ''' table strides stay fixed whatever length is chosen. Min 100, max 500 and step 100 give 4 + 1
    ''' = 5; "200/300/400" gives 3. Without either definition it falls back to the combo's current
    ''' item count.
    ''' </summary>
    Private Function Contar_Alturas_Plantilla() As Integer
        With Plantilla_Retorno
            If .Altura_Lista_Retorno = "" And .Altura_Paso_Retorno <> 0 Then Return CInt((.Altura_Max_Retorno - .Altura_Min_Retorno) / .Altura_Paso_Retorno) + 1
            If .Altura_Lista_Retorno <> "" Then Return .Altura_Lista_Retorno.Split("/"c).Length
        End With
        Return Altura_Nominal_ComboBox.Items.Count
    End Function

    Private Sub Calcular_Vk()
        With Resultados_Retorno
            ' The 3600 turns an hourly flow into a per-second one. QporDif 360 with Ak 0.1 gives
            ' Vk = 360 / 360 = 1.0.
            .Vk_Retorno = .QporDif_Retorno / (.Ak_Retorno * 3600)
        End With
    End Sub

#End Region

#Region "Sonidos y presion"

    Sub Calcular_dP()
        Dim Kdp_generico As Single
        Dim Coeficiente As Integer = 0

        ' Uses the same length-then-height table layout as the Ak list. With 5 heights, length
        ' index 1 and height index 2 give entry 7.
        Dim Valor_Indice As Integer = Altura_Nominal_ComboBox.SelectedIndex + (Longitud_Nominal_ComboBox.SelectedIndex * Contar_Alturas_Plantilla())
        Kdp_generico = Parametros_Retorno.Filtro_Seleccionado.KdP_Filtro(0) * (Resultados_Retorno.Vk_Retorno ^ 2)
        ' A filter with a single coefficient applies it to every size. A longer array is indexed
        ' per size, so it must hold an entry for every length and height pair.
        If Parametros_Retorno.Filtro_Seleccionado.KdP_Filtro.GetLength(0) > 1 Then Kdp_generico = Parametros_Retorno.Filtro_Seleccionado.KdP_Filtro(Valor_Indice) * (Resultados_Retorno.Vk_Retorno ^ 2)

        Dim Kdp_compuerta As Single

        With Resultados_Retorno
            ' Three dP values are computed, one per position of the damper and plenum coefficient
            ' arrays. Their coefficients are summed less 1, so Kc = 1 and Kp = 1 give a factor of
            ' 1, and the filter loss is added on top.
            For i = 0 To 2 Step 1
                Kdp_compuerta = Parametros_Retorno.Compuerta_Seleccionada.KdP_Compuerta(i) + Parametros_Retorno.Plenum_Seleccionado.KdP_Plenum(i) - 1


                .dP_Retorno(i) = Plantilla_Retorno.K_dP_Retorno * (.Vk_Retorno ^ 2) * Kdp_compuerta + Kdp_generico

            Next
        End With

    End Sub

    Sub Calcular_Lw()

        With Resultados_Retorno

            For i = 0 To 2 Step 1
                If Not Plantilla_Retorno.Sonido_Desactivado Then
                    ' Lw = K1·log10(Vk) + K2·log10(Ak) + K3 plus the damper, plenum and filter
                    ' additions. The NR value is taken as 4 below the dB(A) value. Vk or Ak of
                    ' zero make the logarithm non-finite.
                    .Lw_dBA_Total_Retorno(i) = Plantilla_Retorno.Sonido_K1_Retorno * Math.Log10(.Vk_Retorno) + Plantilla_Retorno.Sonido_K2_Retorno * Math.Log10(.Ak_Retorno) + Plantilla_Retorno.Sonido_K3_Retorno + Parametros_Retorno.Compuerta_Seleccionada.LwA_Compuerta(i) + Parametros_Retorno.Plenum_Seleccionado.LwA_Plenum(i) + Parametros_Retorno.Filtro_Seleccionado.LwA_Filtro
                    .Lw_NR_Retorno(i) = .Lw_dBA_Total_Retorno(i) - 4
                Else
                    ' -1 marks sound as not computed when the template disables it.
                    .Lw_dBA_Total_Retorno(i) = -1
                    .Lw_NR_Retorno(i) = -1
                End If
            Next

        End With

        Dim Radio As Single
        ' The default radius is the horizontal distance to the occupied zone. Above the zone and
        ' below the ceiling, the straight-line distance is used: distance 3, zone top 1.8 and
        ' terminal 2.8 give √(9 + 1) ≈ 3.16. At ceiling height, the vertical gap to the zone is
        ' used.
        Radio = Local_En_Curso.Distancia_Pared_Zona_Ocupada
        With Local_En_Curso
            If Parametros_Retorno.Altura_Retorno > .Altura_Maxima_Zona_Ocupada And Parametros_Retorno.Altura_Retorno < .Altura_Local Then
                Radio = ((.Distancia_Pared_Zona_Ocupada) ^ 2 + (.Altura_Maxima_Zona_Ocupada - Parametros_Retorno.Altura_Retorno) ^ 2) ^ (1 / 2)
            ElseIf Parametros_Retorno.Altura_Retorno = .Altura_Local Then
                Radio = .Altura_Local - .Altura_Maxima_Zona_Ocupada
            End If
        End With


        ' Runs before the loop below, which divides by Local_En_Curso.A_Acustica.
        Call Module_Sonido.Calcular_Absorpcion(Local_En_Curso)

        With Resultados_Retorno

            For i = 0 To 2 Step 1
                ' Math.Min caps Lp at Lw, so the displayed pressure level never exceeds the power
                ' level even when the logarithm term is positive.
                .Lp_dBA_Retorno(i) = Math.Min(.Lw_dBA_Total_Retorno(i) + 10 * Math.Log10(Plantilla_Retorno.Sonido_Q_Retorno / (12.56 * (Radio ^ 2)) + 4 / Local_En_Curso.A_Acustica), .Lw_dBA_Total_Retorno(i))
                .Lp_NR_Retorno(i) = .Lp_dBA_Retorno(i) - 4
            Next

        End With


        'Unidades
        Label_DeltaPUnidad.Text = "Pa"
        ' Unit labels follow the NR or dB(A) setting. An asterisk is appended when the damper or
        ' plenum is regulating, matching the three-value display in Rellenar_resultados.
        If My.Settings.Print_Proyecto_NR = False Then
            Label_LwUnidad.Text = "dB(A)"
            Label_LpUnidad.Text = "dB(A)"
        Else
            Label_LwUnidad.Text = "NR"
            Label_LpUnidad.Text = "NR"
        End If

        Label_TextoComentario.Visible = False
        If (Parametros_Retorno.Compuerta_Seleccionada.Regulacion Or Parametros_Retorno.Plenum_Seleccionado.Regulacion) Then
            Label_LwUnidad.Text = Label_LwUnidad.Text + " *"
            Label_LpUnidad.Text = Label_LpUnidad.Text + " *"
            Label_DeltaPUnidad.Text = "Pa" + " *"
        End If
        ' Visibility is read from the room's own parameters rather than Parametros_Retorno.
        Label_TextoComentario.Visible = Local_En_Curso.Parametros_Retorno_Local.Compuerta_Seleccionada.Regulacion Or Local_En_Curso.Parametros_Retorno_Local.Plenum_Seleccionado.Regulacion

    End Sub

#End Region

    Private Sub Numero_UTE_NumericUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Numero_UTE_NumericUpDown.ValueChanged

        If Not Desactivar_Calculo Then
            ' The unit count is written only while calculation is enabled, so with
            ' Desactivar_Calculo set the control's value is not saved into the parameters.
            Parametros_Retorno.Numero_Difusores_Retorno = Convert.ToInt32(Numero_UTE_NumericUpDown.Value)
            Calcular_Formulario()
        End If

    End Sub

    Sub Rellenar_resultados(Optional ByVal Para_Imprimir As Boolean = False)

        With Resultados_Retorno

            'Calculamos los resultados auxiliares
            Calc_QporDif_Label.Text = Math.Round((Local_En_Curso.Q_Total_Retorno / Parametros_Retorno.Numero_Difusores_Retorno), 0)
            Calc_Ak_Label.Text = Math.Round(.Ak_Retorno, 3)
            Calc_Vk_Label.Text = Math.Round(.Vk_Retorno, 1)

            ' With a regulating element, up to three values per result are joined with " / ".
            ' Iterador advances together with i, so it always equals i.
            If Parametros_Retorno.Compuerta_Seleccionada.Regulacion Or Parametros_Retorno.Plenum_Seleccionado.Regulacion Then 'Caso cuando alguno de los elementos dinámicos tiene alguna potencia sonora definida y hay dos subespectros o hay dP

                Dim Iterador As Integer = 0

                For i = Iterador To 2
                    ' All three dP values are shown only when the first is below 100. Otherwise
                    ' only the first is written, on the first pass.
                    If .dP_Retorno(0) < 100 Then

                        Label_ValordP.Text = IIf(Iterador = 0, "", Label_ValordP.Text + " / ") & dP_LimitadoSinUnidad(.dP_Retorno(Iterador), Plantilla_Retorno.Tipo_Difusion_Retorno)
                    Else
                        If Iterador = 0 Then Label_ValordP.Text = dP_LimitadoSinUnidad(.dP_Retorno(0), Plantilla_Retorno.Tipo_Difusion_Retorno)
                    End If

                    ' Lw shows three values only when, in the active unit, the first is at most 60
                    ' and the third at least 20. For example, 55, 45 and 35 are shown as three;
                    ' otherwise only the first is shown.
                    If (My.Settings.Print_Proyecto_NR = False And .Lw_dBA_Total_Retorno(0) <= 60 And .Lw_dBA_Total_Retorno(2) >= 20) Or (My.Settings.Print_Proyecto_NR = True And .Lw_NR_Retorno(0) <= 60 And .Lw_NR_Retorno(2) >= 20) Then

                        Label_ValorLw.Text = IIf(Iterador = 0, "", Label_ValorLw.Text + " / ") & LwA_LimitadoSinUnidad(IIf(My.Settings.Print_Proyecto_NR = True, .Lw_NR_Retorno(Iterador), .Lw_dBA_Total_Retorno(Iterador)))
                    Else
                        If Iterador = 0 Then Label_ValorLw.Text = LwA_LimitadoSinUnidad(IIf(My.Settings.Print_Proyecto_NR = True, .Lw_NR_Retorno(Iterador), .Lw_dBA_Total_Retorno(Iterador)))
                    End If

                    If (My.Settings.Print_Proyecto_NR = False And .Lp_dBA_Retorno(0) <= 60 And .Lp_dBA_Retorno(2) >= 20) Or (My.Settings.Print_Proyecto_NR = True And .Lp_NR_Retorno(0) <= 60 And .Lp_NR_Retorno(2) >= 20) Then
                        Label_ValorLp.Text = IIf(Iterador = 0, "", Label_ValorLp.Text + " / ") & LwA_LimitadoSinUnidad(IIf(My.Settings.Print_Proyecto_NR = True, .Lp_NR_Retorno(Iterador), .Lp_dBA_Retorno(Iterador)))
                    Else
                        If Iterador = 0 Then Label_ValorLp.Text = LwA_LimitadoSinUnidad(IIf(My.Settings.Print_Proyecto_NR = True, .Lp_NR_Retorno(0), .Lp_dBA_Retorno(0)))
                    End If
                    Iterador = Iterador + 1
                Next
            Else 'Caso cuando o bien hay un subespectro pero sólo uno de los elementos dinámicos tiene subespectro o bien ya no hay elementos dinámicos
                Label_ValordP.Text = dP_LimitadoSinUnidad(.dP_Retorno(0), Plantilla_Retorno.Tipo_Difusion_Retorno)
                Label_ValorLw.Text = LwA_LimitadoSinUnidad(IIf(My.Settings.Print_Proyecto_NR = True, .Lw_NR_Retorno(0), .Lw_dBA_Total_Retorno(0)))
                Label_ValorLp.Text = LwA_LimitadoSinUnidad(IIf(My.Settings.Print_Proyecto_NR = True, .Lp_NR_Retorno(0), .Lp_dBA_Retorno(0)))

            End If

            'Ponemos el color de los resultados a negro
            Label_ValorLw.ForeColor = Color.Black
            ' Colours are reset to black first, so a result that was red and is now within limits
            ' turns black again.
            Label_Lw.ForeColor = Color.Black
            Label_LwUnidad.ForeColor = Color.Black

            Label_ValorLp.ForeColor = Color.Black
            Label_Lp.ForeColor = Color.Black
            Label_LpUnidad.ForeColor = Color.Black

            If Local_En_Curso.Condicion_Presion_Sonora Then
                'Ponemos el color de los resultados que incumplen las restricciones de la zona ocupada a color rojo
                If (My.Settings.Print_Proyecto_NR = True And .Lp_NR_Retorno(0) > Local_En_Curso.Presion_Sonora_Max Or My.Settings.Print_Proyecto_NR = False And .Lp_dBA_Retorno(0) > Local_En_Curso.Presion_Sonora_Max) Then

                    Label_ValorLp.ForeColor = Color.Red
                    Label_Lp.ForeColor = Color.Red
                    Label_LpUnidad.ForeColor = Color.Red

                End If
            Else
                ' Without a sound-pressure condition, the room's power limit is checked against Lw
                ' instead of Lp.
                If (My.Settings.Print_Proyecto_NR = True And .Lw_NR_Retorno(0) > Local_En_Curso.Potencia_Sonora_Max Or My.Settings.Print_Proyecto_NR = False And .Lw_dBA_Total_Retorno(0) > Local_En_Curso.Potencia_Sonora_Max) Then

                    Label_ValorLw.ForeColor = Color.Red
                    Label_Lw.ForeColor = Color.Red
                    Label_LwUnidad.ForeColor = Color.Red

                End If
            End If

            'Refrescamos el esquema de referencia a color rojo si uno de los resultados está en rojo
            ActualizarReferencia_Retorno()
        End With
    End Sub
End Class
