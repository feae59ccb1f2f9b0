' Drives the diffuser sizing side of the supply-air form. It fills the nominal length and height
' combo boxes from the active template and reacts to changes in flow, temperature difference and
' selected size. Each size change runs Calcular_Impulsion, which chains exterior size, flow per
' diffuser, free area Ak, velocity Vk, throw factor and pressure drop. These values pass through
' the shared Plantilla_Impulsion, Parametros_Impulsion, Resultados_Impulsion and Local_En_Curso.
' Ignorar_Cambios_L_H is raised while a combo box is refilled, so the selection handlers skip
' recalculation during the refill.
Imports System.Math
Imports System.Drawing.Printing
Imports System.Array

Partial Public Class Form_Impulsion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the length combo box in one of two ways. With no list and a nonzero step, it uses
    ''' evenly spaced values from Min to Max; for example, Min 300, Max 1200 and step 300 give pasos
    ''' 3 and the values 300, 600, 900 and 1200. Otherwise it splits the "/"-separated list.
    ''' </summary>
    Private Sub Actualizar_Longitud()

        Dim Plantilla_I As Estructura_Plantilla_Impulsion = Plantilla_Impulsion

        Longitud_Label.Text = Plantilla_I.Longitud_Texto(ValorIdioma)

        If Plantilla_I.Longitud_Unidad <> "" Then UnidadLongitud_Label.Text = Plantilla_I.Longitud_Unidad.ToString

        If Plantilla_I.Longitud_Lista = "" And Plantilla_I.Longitud_Paso <> 0 Then

            Dim pasos As Integer = CInt((Plantilla_I.Longitud_Max - Plantilla_I.Longitud_Min) / Plantilla_I.Longitud_Paso)

            Dim DistribucionLongitudDef(pasos) As Single

            For i As Integer = 0 To pasos
                DistribucionLongitudDef(i) = CSng(Plantilla_I.Longitud_Min + i * Plantilla_I.Longitud_Paso)
            Next

            Ignorar_Cambios_L_H = True
            Longitud_Nominal_ComboBox.DataSource = DistribucionLongitudDef.ToList
            Ignorar_Cambios_L_H = False

        ElseIf Plantilla_I.Longitud_Lista <> "" Then

            Dim cadena_longitud As Integer = Plantilla_I.Longitud_Lista.Length

            Dim d_long_i As String = ""
            Dim d_long_f As String = ""

            Dim contador1 As Integer = 0

            For i As Integer = 0 To cadena_longitud - 1
                d_long_i = CStr(Plantilla_I.Longitud_Lista(i))
                If d_long_i = "/" Then contador1 = contador1 + 1
            Next

            ' The array's upper bound is the slash count, so it has one slot per segment:
            ' "600/1200/1800" has 2 slashes and gives 3 entries.
            Dim DistribucionLongitudDef(contador1) As String

            contador1 = 0

            For i As Integer = 0 To cadena_longitud - 1

                d_long_i = CStr(Plantilla_I.Longitud_Lista(i))
                If d_long_i <> "/" Then
                    d_long_f = d_long_f + d_long_i
                Else
                    DistribucionLongitudDef(contador1) = CStr(Simple(d_long_f, False))
                    d_long_f = ""
                    contador1 = contador1 + 1
                End If
            Next

            ' The text after the last slash is never followed by a separator, so it is stored here
            ' after the loop.
            DistribucionLongitudDef(contador1) = CStr(Simple(d_long_f, False))

            ' Assigning DataSource changes the selection. The flag makes the length handler skip
            ' its recalculation, although Index_seleccionado still runs.
            Ignorar_Cambios_L_H = True
            Longitud_Nominal_ComboBox.DataSource = DistribucionLongitudDef.ToList
            Ignorar_Cambios_L_H = False

        End If

        Plantilla_I = Nothing

    End Sub

    ''' <summary>
    ''' Rebuilds the height combo box only when the template enables height. It keeps only heights
    ''' up to a limit that depends on the current nominal length. When height is disabled, the combo
    ''' box and labels are left untouched.
    ''' </summary>
    Private Sub Actualizar_Altura()

        Dim Plantilla_I As Estructura_Plantilla_Impulsion = Plantilla_Impulsion

        If Plantilla_I.Altura_Desactivada = False Then

            Altura_Nominal_ComboBox.Enabled = True
            Altura_Nominal_ComboBox.Visible = True

            Altura_label.Text = Plantilla_I.Altura_Texto(ValorIdioma)

            If Plantilla_I.Altura_Unidad <> "" Then UnidadAltura_Label.Text = Plantilla_I.Altura_Unidad.ToString

            ' With no nominal length yet, the 10000 default lets every height through. Otherwise
            ' the cap is linear in length; for example, Condicion_A 0.5, Condicion_B 0 and length
            ' 600 cap heights at 300.
            Dim Altura_Max As Single = 10000
            If Parametros_Impulsion.Longitud_Nominal <> 0 Then Altura_Max = Plantilla_I.Condicion_A * Parametros_Impulsion.Longitud_Nominal + Plantilla_I.Condicion_B

            Dim DistribucionAlturaDef As New List(Of Integer)

            If Plantilla_I.Altura_Lista = "" And Plantilla_I.Altura_Paso <> 0 Then

                Dim pasos As Integer = CInt((Plantilla_I.Altura_Max - Plantilla_I.Altura_Min) / Plantilla_I.Altura_Paso)

                Dim Altura_def As Integer

                For i As Integer = 0 To pasos

                    Altura_def = CInt(Plantilla_I.Altura_Min + i * Plantilla_I.Altura_Paso)

                    ' Values above the cap are dropped, so combo box positions can be fewer than
                    ' the template's heights that Contar_Alturas_Plantilla counts.
                    If Altura_def <= Altura_Max Then DistribucionAlturaDef.Add(Altura_def)

                Next

            ElseIf Plantilla_I.Altura_Lista <> "" Then

                Dim cadena_altura As Integer = Plantilla_I.Altura_Lista.Length

                Dim d_alt_i As String = ""
                Dim d_alt_f As String = ""
                Dim contador1 As Integer = 0

                For i As Integer = 0 To cadena_altura - 1
                    d_alt_i = CStr(Plantilla_I.Altura_Lista(i))
                    If d_alt_i = "/" Then contador1 = contador1 + 1
                Next

                contador1 = 0

                For i As Integer = 0 To cadena_altura - 1

                    d_alt_i = CStr(Plantilla_I.Altura_Lista(i))
                    If d_alt_i <> "/" Then
                        d_alt_f = d_alt_f + d_alt_i
                    Else
                        ' Each segment is compared as a Double against the cap but stored as an
                        ' Integer, so fractional list entries are rounded.
                        If CDbl(Simple(d_alt_f, False)) <= Altura_Max Then DistribucionAlturaDef.Add(CInt(Simple(d_alt_f, False)))
                        d_alt_f = ""
                        contador1 = contador1 + 1
                    End If

                Next

                ' Handles the last segment, which has no trailing slash.
                If CDbl(Simple(d_alt_f, False)) <= Altura_Max Then DistribucionAlturaDef.Add(CInt(Simple(d_alt_f, False)))

            End If

            Ignorar_Cambios_L_H = True
            Altura_Nominal_ComboBox.DataSource = DistribucionAlturaDef
            Ignorar_Cambios_L_H = False

        End If

        Plantilla_I = Nothing

    End Sub

    ''' <summary>
    ''' Derives PotenciaKW as the absolute value of Q_Total × 0.3328 × Delta_T / 1000; Q 1000 and
    ''' Delta_T 10 give 3.328, shown as 3.3. Power per floor area divides by depth × width. Air
    ''' changes per hour divide Q_Total by depth × height × width. Abs keeps the power positive when
    ''' Delta_T is negative.
    ''' </summary>
    Private Sub Calcular_CaudalTemperatura_GroupBox()

        With Local_En_Curso

            .PotenciaKW = CSng(Abs(.Q_Total * 0.3328 * .Delta_T / 1000))
            .PotenciaWM2 = CInt(.PotenciaKW / (Local_En_Curso.Profundidad_Local * Local_En_Curso.Anchura_Local) * 1000)

            Calc_PotenciaW_Label.Text = CStr(Math.Round(.PotenciaKW, 1))

            Calc_PotenciaWM2_Label.Text = CStr(Math.Round(.PotenciaWM2, 0))


            .Renovaciones_Hora = .Q_Total / (Local_En_Curso.Profundidad_Local * Local_En_Curso.Altura_Local * Local_En_Curso.Anchura_Local)
            Calc_Renovaciones_Hora_Label.Text = CStr(Math.Round(.Renovaciones_Hora, 0))

        End With

    End Sub


    ' SECCION 2. CALCULOS PRINCIPALES
    Private Sub Q_Total_TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Q_Total_TextBox.KeyPress
        ' Enter (character code 13) applies the typed flow at once, without waiting for focus to
        ' leave the box.
        If Asc(e.KeyChar) = CType(Keys.Enter, Byte) Then Actualizar_Q()
    End Sub

    Private Sub Q_Total_TextBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Q_Total_TextBox.Validated
        Actualizar_Q()
        Module_Calculo.Actualizar_Dibujo(False)
    End Sub

    ''' <summary>
    ''' A zero result from Simple counts as invalid input. The box is then reset to the stored
    ''' Q_Total, so the flow never becomes zero through this path.
    ''' </summary>
    Private Sub Actualizar_Q()

        Dim Q_Temp As Single = CSng(Simple(Q_Total_TextBox.Text, False))

        If Q_Temp <> 0 Then

            Local_En_Curso.Q_Total = Q_Temp
            Calcular_CaudalTemperatura_GroupBox()
            Actualizar_Dibujo(False)

        Else
            Q_Total_TextBox.Text = CStr(Local_En_Curso.Q_Total)

        End If

    End Sub

    ''' <summary>
    ''' Stores the temperature difference and updates the temperature-based display mode.
    ''' </summary>
    Private Sub Delta_T_NumericBox_ValueChanged(sender As Object, e As System.EventArgs) Handles Delta_T_NumericBox.ValueChanged

        Local_En_Curso.Delta_T = Convert.ToSingle(Delta_T_NumericBox.Value)

        ' A zero Delta_T leaves nothing for a temperature view to show. The view is switched to
        ' velocity before CambiarCurvas, so the curves are rebuilt for the mode that will remain
        ' active.
        If Local_En_Curso.Delta_T = 0 And MiLocal.Temperatura_RadioButton.Checked Then MiLocal.Velocidad_RadioButton.Checked = True

        MiLocal.CambiarCurvas()

        MiLocal.Temperatura_RadioButton.Enabled = Not (Local_En_Curso.Delta_T = 0)

        Calcular_CaudalTemperatura_GroupBox()
        MiLocal.Actualizar_Colores()
        Actualizar_Dibujo(False)


    End Sub

    ''' <summary>
    ''' Choosing a new diffuser discards any defined article list, but only after the user confirms.
    ''' Answering No leaves everything unchanged and opens no selector.
    ''' </summary>
    Private Sub SeleccionarDifusor_Button_Click(sender As System.Object, e As System.EventArgs) Handles SeleccionarDifusor_Button.Click

        If Local_En_Curso.Impulsion_Activa Then
            If Parametros_Impulsion.Articulo_Daldera_Definido Then
                If MsgBox(Texto_EliminarArticulos(ValorIdioma), vbYesNo) = vbYes Then
                    Parametros_Impulsion.Articulo_Daldera_Definido = False
                    Parametros_Impulsion.ListaArticulos.Clear()
                    Actualizar_DefinicionProducto()

                Else
                    Exit Sub

                End If
            End If
        End If

        ' Show returns at once, so Principal stays disabled after this method ends while the
        ' selector window is open.
        Principal.Enabled = False
        MiSeleccion_Difusor = New Seleccionar_Difusor_Impulsion
        MiSeleccion_Difusor.Cargar_Nodos_Impulsion()
        MiSeleccion_Difusor.Show()

    End Sub

    ''' <summary>
    ''' Index_seleccionado runs before the flag check, so the stored index follows the combo box
    ''' even during programmatic refills.
    ''' </summary>
    Private Sub Longitud_ComboBox_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Longitud_Nominal_ComboBox.SelectedIndexChanged

        Index_seleccionado()

        If Ignorar_Cambios_L_H = False Then

            ' The comparison is numeric, so reselecting the same length does not repeat the whole
            ' recalculation.
            If Parametros_Impulsion.Longitud_Nominal <> CDbl(Longitud_Nominal_ComboBox.Text) Then

                Parametros_Impulsion.Longitud_Nominal = CInt(Longitud_Nominal_ComboBox.Text)

                Dim contador1 As Integer = 0 : Dim contador2 As Integer = 0

                If Plantilla_Impulsion.Altura_Desactivada = False Then

                    ' Heights are rebuilt first because their cap depends on the new length. The
                    ' loop then finds the previous height in the new items; if it was filtered
                    ' out, contador1 stays 0 and the first height is chosen.
                    Actualizar_Altura()
                    contador1 = 0 : contador2 = 0

                    For Each i In Altura_Nominal_ComboBox.Items
                        If Parametros_Impulsion.Altura_Nominal = i Then contador1 = contador2
                        contador2 = contador2 + 1
                    Next

                    Altura_Nominal_ComboBox.SelectedIndex = contador1
                    Parametros_Impulsion.Altura_Nominal = CInt(Altura_Nominal_ComboBox.SelectedItem)

                End If

                Calcular_Dimensiones_Exteriores()

                ' VB's Or does not short-circuit, so every check runs for its side effects even
                ' when an earlier one already returned True. Redistribution happens if any of them
                ' reports a change.
                If Actualizar_Filas_ComboBox() Or Fijar_Limites_ABFilas() Or Error_Geometria_Filas() Then Distribuir_Filas_Uniformemente()
                If Actualizar_Columnas_ComboBox() Or Fijar_Limites_AB_Columnas() Then Distribuir_Columnas_Uniformemente()

                Calcular_Impulsion()
                Actualizar_Resultados(False)
                Registrar_Coordenadas_UTD()

                Dibujar_Geometria()
                Actualizar_Dibujo(True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Setting a new height recalculates first, so limits and columns see the new size. The layout
    ''' is then adjusted and everything is recalculated again before drawing.
    ''' </summary>
    Private Sub Altura_ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Altura_Nominal_ComboBox.SelectedIndexChanged

        Index_seleccionado()

        If Ignorar_Cambios_L_H = False Then

            Dim Parametros_I As Estructura_Parametros_Impulsion = Parametros_Impulsion

            If Plantilla_Impulsion.Altura_Desactivada = False Then

                If Parametros_I.Altura_Nominal <> Altura_Nominal_ComboBox.SelectedItem Then

                    Parametros_I.Altura_Nominal = CInt(Altura_Nominal_ComboBox.SelectedItem)

                    Calcular_Impulsion()

                    If Plantilla_Impulsion.Instalacion_Pared Then
                        Fijar_Limites_Altura()

                    Else
                        If Actualizar_Columnas_ComboBox() Or Fijar_Limites_AB_Columnas() Or Error_Geometria_Columnas() Then Distribuir_Columnas_Uniformemente()

                        ' For linear ceiling diffusers, Configuracion 1 keeps each diffuser's
                        ' Factor_Vias but clamps it to the height. Factor_Vias 0 gives -1, a value
                        ' equal to the height gives 1, and anything between gives 2. For example,
                        ' height 4 and factor 6 clamp to 4 and give 1. With any other
                        ' configuration, every diffuser gets half the height and both directions.
                        If Plantilla_Impulsion.Tipo_Difusion = "Difusores lineales (techo)" Then
                            If Parametros_Impulsion.Configuracion = 1 Then
                                Dim i As Estructure_Difusor
                                For Each i In Local_En_Curso.Difusores
                                    If i.Factor_Vias > Parametros_I.Altura_Nominal Then i.Factor_Vias = Parametros_I.Altura_Nominal
                                    Select Case i.Factor_Vias
                                        ' Case 0 is tested first, so a height of 0 with a factor
                                        ' of 0 gives -1, not 1.
                                        Case 0
                                            i.Direcciones_Activas = -1
                                        Case Parametros_I.Altura_Nominal
                                            i.Direcciones_Activas = 1
                                        Case Else
                                            i.Direcciones_Activas = 2
                                    End Select
                                Next
                            Else
                                Dim i As Estructure_Difusor
                                For Each i In Local_En_Curso.Difusores
                                    i.Factor_Vias = CDec(Parametros_I.Altura_Nominal / 2)
                                    i.Direcciones_Activas = 2
                                Next
                            End If
                            Actualizar_Panel_Direcciones()
                        End If

                    End If

                    Calcular_Impulsion()
                    Actualizar_Resultados(False)
                    Registrar_Coordenadas_UTD()

                    Dibujar_Geometria()
                    Actualizar_Dibujo(True)

                End If

            End If

            Parametros_I = Nothing

        End If

    End Sub

    ''' <summary>
    ''' The order matters. Vk needs QporDif and Ak, and dP needs Vk and Factor_Impulsion, so a step
    ''' must not move ahead of the results it reads.
    ''' </summary>
    Public Sub Calcular_Impulsion()

        Calcular_Dimensiones_Exteriores()
        Calcular_Caudal_Por_Difusor()
        Calcular_Ak()
        Calcular_Vk()
        Calcular_Factor_Impulsion()
        Calcular_Efecto_Coanda()
        Calcular_dP()
        Calcular_Absorpcion(Local_En_Curso)
        Calcular_Lw()

    End Sub

    ''' <summary>
    ''' Exterior length is (nominal + B) × A, rounded to one decimal; nominal 600, B 25 and A 1 give
    ''' 625. Only a "Rectangular" shape computes its own height. Every other shape reuses the
    ''' exterior length as its height.
    ''' </summary>
    Private Sub Calcular_Dimensiones_Exteriores()

        Resultados_Impulsion.Longitud_Exterior_mm = CSng(Math.Round(CSng((Parametros_Impulsion.Longitud_Nominal + Plantilla_Impulsion.Longitud_Nominal_Real_B) * Plantilla_Impulsion.Longitud_Nominal_Real_A), 1))

        With Plantilla_Impulsion

            Select Case .Forma
                Case "Rectangular"
                    Resultados_Impulsion.Altura_Exterior_mm = CSng(Math.Round((Parametros_Impulsion.Altura_Nominal + .Altura_Nominal_Real_B) * .Altura_Nominal_Real_A, 2))
                Case Else
                    Resultados_Impulsion.Altura_Exterior_mm = CSng(Math.Round(Resultados_Impulsion.Longitud_Exterior_mm, 1))
            End Select

        End With

    End Sub

    ''' <summary>
    ''' Splits the room's total flow evenly across the number of supply diffusers.
    ''' </summary>
    Private Sub Calcular_Caudal_Por_Difusor()

        With Local_En_Curso
            Resultados_Impulsion.QporDif = .Q_Total / Parametros_Impulsion.N_Difusores_Impulsion
        End With

    End Sub

    ''' <summary>
    ''' Picks the Ak formula named by the template's Ak_Variables text. An unmatched name leaves the
    ''' previous Ak in place.
    ''' </summary>
    Private Sub Calcular_Ak()

        With Plantilla_Impulsion
            Dim indice As Integer
            Dim Ak_longitud As Integer
            Dim Ak_altura As Integer

            Select Case .Ak_Variables

                Case "Longitud"

                    Resultados_Impulsion.Ak = CSng((.Ak_Longitud_A * Parametros_Impulsion.Longitud_Nominal + .Ak_Longitud_B) ^ 2)
                Case "Altura"
                    Resultados_Impulsion.Ak = CSng(.Ak_Altura_A * (Parametros_Impulsion.Altura_Nominal + .Ak_Altura_B))

                Case "Longitud y altura"
                    Resultados_Impulsion.Ak = CSng(.Ak_Longitud_A * (Parametros_Impulsion.Longitud_Nominal + .Ak_Longitud_B) * .Ak_Altura_A _
                                             * (Parametros_Impulsion.Altura_Nominal + .Ak_Altura_B))

                ' The combined table is row-major, with height varying fastest. With 3 template
                ' heights, length index 1 and height index 2 read entry 1 × 3 + 2 = 5.
                Case "Lista longitud y altura"
                    Ak_longitud = Longitud_Nominal_ComboBox.SelectedIndex
                    Ak_altura = Altura_Nominal_ComboBox.SelectedIndex
                    indice = Contar_Alturas_Plantilla()
                    Resultados_Impulsion.Ak = CSng(.Ak_Lista(Ak_longitud * indice + Ak_altura))

                Case "Lista altura"
                    Resultados_Impulsion.Ak = CSng(.Ak_Lista(Altura_Nominal_ComboBox.SelectedIndex))

                Case "Lista longitud"
                    Resultados_Impulsion.Ak = CSng(.Ak_Lista(Longitud_Nominal_ComboBox.SelectedIndex))

            End Select

            ' For linear ceiling diffusers, Hk spreads Ak over the length in thousandths; Ak 0.02
            ' at length 1200 gives 0.02 / 1.2 ≈ 0.0167.
            If .Tipo_Difusion = "Difusores lineales (techo)" Then
                Resultados_Impulsion.Hk = CSng(Resultados_Impulsion.Ak / (Parametros_Impulsion.Longitud_Nominal / 1000))
            End If

        End With
    End Sub

    ''' <summary>
    ''' Counts the heights the template defines before any cap is applied. The step formula matches
    ''' the pasos + 1 values built in Actualizar_Altura. A list counts its "/" segments, and
    ''' otherwise the combo box count is used.
    ''' </summary>
    Private Function Contar_Alturas_Plantilla() As Integer
        With Plantilla_Impulsion
            If .Altura_Lista = "" And .Altura_Paso <> 0 Then Return CInt((.Altura_Max - .Altura_Min) / .Altura_Paso) + 1
            If .Altura_Lista <> "" Then Return .Altura_Lista.Split("/"c).Length
        End With
        Return Altura_Nominal_ComboBox.Items.Count
    End Function

    Private Sub Calcular_Vk()
        ' The 3600 turns the hourly flow into a per-second one before dividing by area; for
        ' example, 360 per hour through Ak 0.05 gives 360 / 180 = 2.
        Resultados_Impulsion.Vk = Resultados_Impulsion.QporDif / (Resultados_Impulsion.Ak * 3600)
    End Sub

    Public Sub Calcular_Factor_Impulsion()

        ' Seno_orientacion is 1 minus the sine of the orientation. A sine of 1 makes it 0, and the
        ' variable factor is then 0.201.
        Dim Seno_orientacion As Single = CSng(1 - Sin(CDbl(Parametros_Impulsion.Orientacion_Vertical * Conv_Radian)))

        If Plantilla_Impulsion.Factor_Impulsion_Variable = True Then
            ' With zero orientation, Seno is 1 and the polynomial gives about 1.0003. This is
            ' close to the fixed factor of 1 used when the template does not vary it.
            Resultados_Impulsion.Factor_Impulsion = CSng(-0.1166 * Seno_orientacion ^ 4 + 0.5012 * Seno_orientacion ^ 3 - 1.289 * Seno_orientacion ^ 2 + 1.7037 * Seno_orientacion + 0.201)
        Else
            Resultados_Impulsion.Factor_Impulsion = 1
        End If

    End Sub


    ''' <summary>
    ''' Mirrors the Ak table indexing, so pressure-drop lists line up with Ak. Templates without
    ''' lists use 0, "Lista longitud" uses the length position, and any other list type uses height
    ''' + length × height count.
    ''' </summary>
    Public Sub Index_seleccionado()

        If Plantilla_Impulsion.Ak_Variables.Contains("Lista") = False Then
            Parametros_Impulsion.Index_Seleccionado = 0
        ElseIf Plantilla_Impulsion.Ak_Variables = "Lista longitud" Then
            Parametros_Impulsion.Index_Seleccionado = Longitud_Nominal_ComboBox.SelectedIndex
        Else
            Parametros_Impulsion.Index_Seleccionado = Altura_Nominal_ComboBox.SelectedIndex + Longitud_Nominal_ComboBox.SelectedIndex * Contar_Alturas_Plantilla()
        End If

    End Sub

    Public Sub Calcular_dP()

        ' A filter with a single coefficient applies it to every size. With more than one, the
        ' coefficient at the selected size index is used.
        Dim kdP_plreten As Single = CSng(Parametros_Impulsion.Filtro_Seleccionado.KdP_Filtro(0) * Resultados_Impulsion.Vk ^ 2)
        If Parametros_Impulsion.Filtro_Seleccionado.KdP_Filtro.GetLength(0) > 1 Then kdP_plreten = CSng(Parametros_Impulsion.Filtro_Seleccionado.KdP_Filtro(Parametros_Impulsion.Index_Seleccionado) * Resultados_Impulsion.Vk ^ 2)

        Dim Seleccion_KdP As Integer = 0

        ' A single K_dP value applies to every size, so index 0 is used rather than
        ' Index_Seleccionado.
        If Plantilla_Impulsion.K_dP_Lista.Count <> 1 Then
            Seleccion_KdP = Parametros_Impulsion.Index_Seleccionado
        End If

        Dim kdP_compuerta As Single
        With Resultados_Impulsion
            ' Computes three dP values, one per damper/plenum coefficient pair. A plenum
            ' coefficient of 1 adds nothing, and a throw factor below 1 adds (K / factor − K) ×
            ' Vk². For example, K 2, Vk 2, damper 1, plenum 1, factor 1 and filter term 2 give 2 ×
            ' 4 × 1 + 2 + 0 = 10.
            For i As Integer = 0 To 2
                kdP_compuerta = Parametros_Impulsion.Compuerta_Seleccionada.KdP_Compuerta(i) + (Parametros_Impulsion.Plenum_Seleccionado.KdP_Plenum(i) - 1)
                .dP(i) = CSng(Plantilla_Impulsion.K_dP_Lista(Seleccion_KdP) * .Vk ^ 2 * kdP_compuerta + kdP_plreten + (Plantilla_Impulsion.K_dP_Lista(Seleccion_KdP) / .Factor_Impulsion - Plantilla_Impulsion.K_dP_Lista(Seleccion_KdP)) * .Vk ^ 2)
            Next
        End With
    End Sub

End Class
