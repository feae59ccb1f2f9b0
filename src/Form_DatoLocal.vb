''' <summary>
''' Edits the room held in the shared Local_En_Curso: its name, dimensions, acoustic absorption,
''' sound and air-velocity limits, occupied zone and exposed walls. On load the form fills its host,
''' sets control texts for the language in ValorIdioma, then copies every room value into the
''' controls through Actualizar_Formulario. After that, each control's Validated or CheckedChanged
''' handler parses, clamps or rejects the input, writes it back to Local_En_Curso and usually
''' redraws with Actualizar_Dibujo(False). Paired check boxes (sound pressure or power, maximum or
''' residual velocity) are kept opposite by handlers that set each other. Enter moves focus along a
''' fixed chain of text boxes, so each value is committed when focus leaves its box.
''' </summary>
Public Class Form_DatoLocal

#Region "Variables Públicas"
    Public Normas_Filtradas As DataTable
    Public Tabla_Seleccionada As Boolean
    Public Tipos_De_Locales As New DataTable
    Private Proyecto_Ampliado As Boolean = False
    Private Norma_Ampliado As Boolean = False
    Private ZonaOcupada_Ampliado As Boolean = False
#End Region

#Region "Eventos"

    'LOCAL LOAD

    Private Sub Local_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the whole client area of whatever container hosts this form.
        Me.Dock = DockStyle.Fill
        ' Texts are set before values. Cambiar_Idioma reads the room's absorption index for the
        ' help label, so it only needs the room to be loaded, not the controls.
        Cambiar_Idioma()
        Actualizar_Formulario()
    End Sub

    Public Sub Cambiar_Idioma()
        AbsorpcionBaja_RadioButton.Text = Absorpcion_Baja(ValorIdioma)
        AbsorpcionMedia_RadioButton.Text = Absorpcion_Media(ValorIdioma)
        AbsorpcionAlta_RadioButton.Text = Absorpcion_Alta(ValorIdioma)
        AbsorpcionPersonalizada_RadioButton.Text = Absorpcion_Personalizada(ValorIdioma)
        ' The room keeps the absorption index 1 to 4, but the help text lookup is zero-based. For
        ' example, medium absorption (index 2) shows entry 1.
        Label_Acustica.Text = Texto_AyudaAbsorpcionLocal(ValorIdioma, Local_En_Curso.Indice_Absorpcion_Acustica - 1)
        Texto_Nombre_Local.Text = Texto_NombreLocal(ValorIdioma)

        Texto_Profundidad.Text = Texto_ProfundidadLocal(ValorIdioma)
        Texto_Anchura.Text = Texto_AnchuraLocal(ValorIdioma)
        Texto_Altura.Text = Texto_AlturaLocal(ValorIdioma)
        Texto_Absorpcion.Text = Texto_AbsorpcionLocal(ValorIdioma)
        Label_DimensionesLocal.Text = Texto_Dimensiones(ValorIdioma)

        Label_Confort.Text = Texto_Confort_GroupBox(ValorIdioma)
        PresionSonora_CheckBox.Text = Texto_PresionSonora(ValorIdioma)
        PotenciaSonora_CheckBox.Text = Texto_PotenciaSonora(ValorIdioma)
        VRes_CheckBox.Text = Texto_VelocidadResidual(ValorIdioma)
        VMax_CheckBox.Text = Texto_VelocidadMaxima(ValorIdioma)

        Label_ZonaOcupada.Text = Texto_ZonaOcupada_GroupBox(ValorIdioma)
        Texto_Altura_Max.Text = Texto_AlturaMaxima(ValorIdioma)
        Texto_Altura_Min.Text = Texto_AlturaMinima(ValorIdioma)
        Texto_Distancia_Interior.Text = Texto_DistanciaInterior(ValorIdioma)
        Texto_Distancia_Exterior.Text = Texto_DistanciaExterior(ValorIdioma)
        Texto_Paredes_Exteriores.Text = Texto_ParedesExteriores(ValorIdioma)

        Pared1_CheckBox.Text = Texto_ParedCheckBox(ValorIdioma)
        Pared2_CheckBox.Text = Texto_ParedCheckBox(ValorIdioma)
        Pared3_CheckBox.Text = Texto_ParedCheckBox(ValorIdioma)
        Pared4_CheckBox.Text = Texto_ParedCheckBox(ValorIdioma)
    End Sub

    'ACTUALIZAR FORMULARIO LOCAL

    Public Sub Actualizar_Formulario()
        ' Setting a control here fires its change handler, which writes the value back to
        ' Local_En_Curso. A handler runs only when the new state differs from the control's
        ' current state, so loading the same room twice fires nothing.
        With Local_En_Curso
            'Carga Nombre_Local
            Nombre_Local_TextBox.Text = .Nombre_Local
            'Carga Absorpcion Acústica
            Select Case .Indice_Absorpcion_Acustica - 1
                ' Checking a radio button runs ActualizarAcustica_RadioButton. For indices 1 to 3
                ' this overwrites the room's alfa with the preset value. An index outside 1 to 4
                ' leaves every radio button as it was.
                Case 0
                    AbsorpcionBaja_RadioButton.Checked = True
                Case 1
                    AbsorpcionMedia_RadioButton.Checked = True
                Case 2
                    AbsorpcionAlta_RadioButton.Checked = True
                Case 3
                    AbsorpcionPersonalizada_RadioButton.Checked = True
            End Select
            ' The stored alfa must lie within the NumericUpDown's Minimum to Maximum range, or
            ' setting Value throws. If the value changes, ValueChanged stores it back and
            ' recalculates absorption.
            Alfa_NumericUpDown.Value = .Alfa_Acustica
            'Dimensiones Local
            Profundidad_Local_TextBox.Text = .Profundidad_Local
            Altura_Local_TextBox.Text = .Altura_Local
            Anchura_Local_TextBox.Text = .Anchura_Local
            'Paredes Expuestas
            Pared1_CheckBox.Checked = .Pared(1)
            Pared2_CheckBox.Checked = .Pared(2)
            Pared3_CheckBox.Checked = .Pared(3)
            Pared4_CheckBox.Checked = .Pared(4)
            'V_Max_V_Res
            VMax_CheckBox.Checked = .Condicion_VMax
            VRes_CheckBox.Checked = Not .Condicion_VMax
            V_Max_TextBox.Text = .V_Max
            V_Res_TextBox.Text = Local_En_Curso.V_Res
            'Sonido
            If My.Settings.Print_Proyecto_NR = True Then
                Presion_Sonora_Unidad.Text = "NR"
                Potencia_Sonora_Unidad.Text = "NR"
            Else
                Presion_Sonora_Unidad.Text = "dB(A)"
                Potencia_Sonora_Unidad.Text = "dB(A)"
            End If

            ' Setting either sound check box fires its handler. That handler sets the other box to
            ' the opposite state and calls Actualizar_Sonido, which stores both text boxes in the
            ' room; so the boxes take this room's limits first.
            PotenciaSonoraMax_TextBox.Text = Local_En_Curso.Potencia_Sonora_Max
            Presion_Sonora_Max_TextBox.Text = Local_En_Curso.Presion_Sonora_Max
            PotenciaSonora_CheckBox.Checked = Not Local_En_Curso.Condicion_Presion_Sonora
            PresionSonora_CheckBox.Checked = Local_En_Curso.Condicion_Presion_Sonora
            'Zona Ocupada
            Altura_Maxima_Zona_Ocupada_TextBox.Text = .Altura_Maxima_Zona_Ocupada
            Altura_Minima_Zona_Ocupada_TextBox.Text = .Altura_Minima_Zona_Ocupada
            Distancia_Pared_Zona_Ocupada_TextBox.Text = .Distancia_Pared_Zona_Ocupada
            Distancia_Ventana_Zon_Ocupada_TextBox.Text = .Distancia_Ventana_Zona_Ocupada
        End With
        ' Both calls run even if no handler fired above. This keeps the absorption result and the
        ' enabled state of the sound boxes consistent with the loaded room.
        Calcular_Absorpcion(Local_En_Curso)
        Actualizar_Sonido()
    End Sub

    'NOMBRE LOCAL

    Private Sub Nombre_Local_TextBox_Validated(sender As Object, e As System.EventArgs) Handles Nombre_Local_TextBox.Validated
        ' Only a name the user typed is taken: the box also loses focus when another room or
        ' project is loaded. An empty name is not accepted; the stored name is restored. A new
        ' name is stored without apostrophes, as the tree rename does, and is also pushed to the
        ' selection list and the main window label.
        If Not Nombre_Local_TextBox.Modified Then Return
        ' Clearing the flag means a later Validated without new typing returns early and does not
        ' rename again.
        Nombre_Local_TextBox.Modified = False
        If Nombre_Local_TextBox.Text <> "" Then
            Local_En_Curso.Nombre_Local = Quitar_Comas(Nombre_Local_TextBox.Text)
            ' The selection list finds the entry by the room's Id_Local, so the rename reaches the
            ' right entry even if two rooms share a name.
            MiSeleccion.Renombrar_Local(Local_En_Curso.Id_Local)
            Principal.Label_Local.Text = Local_En_Curso.Nombre_Local
        Else
            Nombre_Local_TextBox.Text = Local_En_Curso.Nombre_Local
        End If
    End Sub

    'ALTURA LOCAL

    Private Sub Local_Altura_Validated(sender As Object, e As System.EventArgs) Handles Altura_Local_TextBox.Validated
        Dim Temp As Single
        Dim FChemes As Boolean
        Dim DebuxaranFC1 As Boolean
        ' The parsed value is clamped to 1.85 to 50 before anything uses it. Typing 60, for
        ' example, stores 50 and shows 50 in the box.
        Temp = Simple(Altura_Local_TextBox.Text, False)
        Dim filai, columnj As Integer

        If Temp < 1.85 Then Temp = 1.85
        If Temp > 50 Then Temp = 50
        ' Changing the height moves the supply diffusers only while supply is active for this
        ' room. Calcular_Lw then recomputes with the new positions.
        If Local_En_Curso.Impulsion_Activa = True Then
            FChemes = (Plantilla_Impulsion.Tipo_Difusion = "Rejillas (pared)" Or Plantilla_Impulsion.Tipo_Difusion = "Toberas" Or Plantilla_Impulsion.Tipo_Difusion = "Rejillas (consola)")
            DebuxaranFC1 = Plantilla_Impulsion.Tipo_Difusion = "Rejillas (pared)" Or Plantilla_Impulsion.Tipo_Difusion = "Toberas de largo alcance (pared)" Or Plantilla_Impulsion.Tipo_Difusion = "Rejillas (consola)"
            ' For these diffusion types, only the diffuser at column 1, row 1 is tested. If its
            ' height plus half of Altura_Exterior_mm reaches the new room height, every diffuser
            ' in the grid is lowered to the same Z_D.
            If DebuxaranFC1 Then
                If (DifusorColFil(1, 1).Z_D + Resultados_Impulsion.Altura_Exterior_mm / 2) >= Temp Then
                    For columnj = 1 To Parametros_Impulsion.N_ColumnaX
                        For filai = 1 To Parametros_Impulsion.N_LineaY
                            DifusorColFil(columnj, filai).Z_D = Temp - Resultados_Impulsion.Altura_Exterior_mm / 2
                        Next filai
                    Next columnj
                End If
            Else
                ' For all other types, every diffuser in the N_ColumnaX by N_LineaY grid is moved
                ' to the new room height, and H_Dif takes the same value.
                For columnj = 1 To Parametros_Impulsion.N_ColumnaX
                    For filai = 1 To Parametros_Impulsion.N_LineaY
                        With DifusorColFil(columnj, filai)
                            .Z_D = Temp
                            Parametros_Impulsion.H_Dif = Temp
                        End With
                    Next filai
                Next columnj
            End If
            MiImpulsion.Calcular_Lw()
        End If
        ' Unlike width and depth, there is no early exit for an unchanged value. The diffuser
        ' adjustment above therefore runs on every validation of this box.
        Local_En_Curso.Altura_Local = Temp
        Altura_Local_TextBox.Text = Temp
        Actualizar_Dibujo(False)
    End Sub

    'ANCHURA LOCAL

    Private Sub Local_anchura_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Anchura_Local_TextBox.Validated
        Dim Temp As Single
        Temp = Simple(Anchura_Local_TextBox.Text, False)
        ' The unclamped value is compared with the stored one. If stored width is 100 and the user
        ' types 150, they differ, so 150 is clamped to 100, stored and redrawn. Typing exactly the
        ' stored value skips the redraw.
        If Local_En_Curso.Anchura_Local = Temp Then Exit Sub
        If Temp < 1.5 Then Temp = 1.5
        If Temp > 100 Then Temp = 100
        Local_En_Curso.Anchura_Local = Temp
        Anchura_Local_TextBox.Text = Local_En_Curso.Anchura_Local
        Actualizar_Dibujo(False)
    End Sub

    'PROFUNDIDAD LOCAL

    Private Sub Local_profundidad_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Profundidad_Local_TextBox.Validated
        Dim Temp As Single
        Temp = Simple(Profundidad_Local_TextBox.Text, False)
        ' Same pattern as width, with a range of 2.5 to 100. Typing 1, for example, stores and
        ' shows 2.5.
        If Local_En_Curso.Profundidad_Local = Temp Then Exit Sub
        If Temp < 2.5 Then Temp = 2.5
        If Temp > 100 Then Temp = 100
        Local_En_Curso.Profundidad_Local = Temp
        Profundidad_Local_TextBox.Text = Local_En_Curso.Profundidad_Local
        Actualizar_Dibujo(False)
    End Sub

    'ESPECIFICACIONES ZONA OCUPADA

    Private Sub Zona_Ocupada_Altura_max_Validated(sender As Object, e As System.EventArgs) Handles Altura_Maxima_Zona_Ocupada_TextBox.Validated
        Dim Temp As Single
        Temp = Simple(Altura_Maxima_Zona_Ocupada_TextBox.Text, False)
        ' A new maximum is accepted only between the zone's current minimum and the room height.
        ' For example, with a room height of 3, typing 3.5 reverts the box to the stored maximum.
        If Temp > Local_En_Curso.Altura_Local Or Temp < Local_En_Curso.Altura_Minima_Zona_Ocupada Then
            Altura_Maxima_Zona_Ocupada_TextBox.Text = Local_En_Curso.Altura_Maxima_Zona_Ocupada
        Else
            Altura_Maxima_Zona_Ocupada_TextBox.Text = Temp
        End If
        ' The room takes the value back from the box text. The box now holds either the accepted
        ' number or the previous stored value.
        Local_En_Curso.Altura_Maxima_Zona_Ocupada = Altura_Maxima_Zona_Ocupada_TextBox.Text
        Actualizar_Dibujo(False)
    End Sub

    Private Sub Zona_Ocupada_Altura_min_Validated(sender As Object, e As System.EventArgs) Handles Altura_Minima_Zona_Ocupada_TextBox.Validated
        Dim Temp As Single
        Temp = Simple(Altura_Minima_Zona_Ocupada_TextBox.Text, False)
        ' Only the upper bound is checked here: a minimum above the current zone maximum reverts
        ' to the stored minimum.
        If Temp > Local_En_Curso.Altura_Maxima_Zona_Ocupada Then
            Altura_Minima_Zona_Ocupada_TextBox.Text = Local_En_Curso.Altura_Minima_Zona_Ocupada
        Else
            Altura_Minima_Zona_Ocupada_TextBox.Text = Temp
        End If
        Local_En_Curso.Altura_Minima_Zona_Ocupada = Altura_Minima_Zona_Ocupada_TextBox.Text
        Actualizar_Dibujo(False)
    End Sub

    Private Sub Zona_Ocupada_Distancia_exterior_Validated(sender As Object, e As System.EventArgs) Handles Distancia_Ventana_Zon_Ocupada_TextBox.Validated
        ' The distances are stored as parsed, with no range check against the room size.
        Distancia_Ventana_Zon_Ocupada_TextBox.Text = Simple(Distancia_Ventana_Zon_Ocupada_TextBox.Text, False)
        Local_En_Curso.Distancia_Ventana_Zona_Ocupada = Distancia_Ventana_Zon_Ocupada_TextBox.Text
        Actualizar_Dibujo(False)
    End Sub

    Private Sub Zona_Ocupada_Distancia_Interior_Validated(sender As Object, e As System.EventArgs) Handles Distancia_Pared_Zona_Ocupada_TextBox.Validated
        Distancia_Pared_Zona_Ocupada_TextBox.Text = Simple(Distancia_Pared_Zona_Ocupada_TextBox.Text, False)
        Local_En_Curso.Distancia_Pared_Zona_Ocupada = Distancia_Pared_Zona_Ocupada_TextBox.Text
        Actualizar_Dibujo(False)
    End Sub

    'PAREDES EXTERIORES

    Private Sub Pared1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pared1_CheckBox.CheckedChanged
        ' Each wall check box writes only its own index, 1 to 4, of the room's Pared array.
        Local_En_Curso.Pared(1) = Pared1_CheckBox.Checked
        Actualizar_Dibujo(False)
    End Sub

    Private Sub Pared2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pared2_CheckBox.CheckedChanged
        Local_En_Curso.Pared(2) = Pared2_CheckBox.Checked
        Actualizar_Dibujo(False)
    End Sub

    Private Sub Pared3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pared3_CheckBox.CheckedChanged
        Local_En_Curso.Pared(3) = Pared3_CheckBox.Checked
        Actualizar_Dibujo(False)
    End Sub

    Private Sub Pared4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pared4_CheckBox.CheckedChanged
        Local_En_Curso.Pared(4) = Pared4_CheckBox.Checked
        Actualizar_Dibujo(False)
    End Sub

#Region "KEYPRESS"
    'NOMBRE_LOCAL

    Private Sub Nombre_Local_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Nombre_Local_TextBox.KeyPress
        ' Enter (character 13) moves focus in a fixed chain: name, depth, width, height, the
        ' active sound limit, the active velocity limit, then back to name. Leaving a box raises
        ' its Validated handler, so Enter commits the value.
        If Asc(e.KeyChar) = 13 Then
            Profundidad_Local_TextBox.Focus()
        End If
    End Sub

    'PROFUNDIDAD_LOCAL

    Private Sub Profundidad_Local_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Profundidad_Local_TextBox.KeyPress
        If Asc(e.KeyChar) = 13 Then
            Anchura_Local_TextBox.Focus()
        End If
    End Sub

    'ANCHURA_LOCAL

    Private Sub Anchura_Local_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Anchura_Local_TextBox.KeyPress
        If Asc(e.KeyChar) = 13 Then
            Altura_Local_TextBox.Focus()
        End If
    End Sub

    'ALTURA LOCAL

    Private Sub Altura_Local_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Altura_Local_TextBox.KeyPress
        If Asc(e.KeyChar) = 13 Then
            ' Enter goes to whichever sound limit box is enabled, since Actualizar_Sonido disables
            ' the other one.
            If PresionSonora_CheckBox.Checked = True Then
                Presion_Sonora_Max_TextBox.Focus()
            Else
                PotenciaSonoraMax_TextBox.Focus()
            End If
        End If
    End Sub

    'PRESION_SONORA_MAX

    Private Sub Presion_Sonora_Max_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Presion_Sonora_Max_TextBox.KeyPress
        If Asc(e.KeyChar) = 13 Then
            ' The target depends on which velocity condition is checked, matching the box that
            ' V_CheckBox_CheckedChanged leaves enabled.
            If VMax_CheckBox.Checked = True Then
                V_Max_TextBox.Focus()
            Else
                V_Res_TextBox.Focus()
            End If
        End If
    End Sub

    'POTENCIA_SONORA_MAX

    Private Sub PotenciaSonoraMax_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PotenciaSonoraMax_TextBox.KeyPress
        If Asc(e.KeyChar) = 13 Then
            If VMax_CheckBox.Checked = True Then
                V_Max_TextBox.Focus()
            Else
                V_Res_TextBox.Focus()
            End If
        End If
    End Sub
    'V_MAX_TEXTBOX

    Private Sub V_Max_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles V_Max_TextBox.KeyPress
        If Asc(e.KeyChar) = 13 Then
            Nombre_Local_TextBox.Focus()
        End If
    End Sub

    'V_RES_TEXTBOX

    Private Sub V_Res_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles V_Res_TextBox.KeyPress
        If Asc(e.KeyChar) = 13 Then
            Nombre_Local_TextBox.Focus()
        End If
    End Sub
#End Region

    'PRESION_SONORA_CHECKBOX

    Private Sub PresionSonora_CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresionSonora_CheckBox.CheckedChanged
        ' Setting the other box fires its handler, which sets this box to a state it already has,
        ' so no further event fires. One user click therefore runs Actualizar_Sonido twice, once
        ' from each handler.
        PotenciaSonora_CheckBox.Checked = Not PresionSonora_CheckBox.Checked
        Actualizar_Sonido()
    End Sub

    'POTENCIA_SONORA_CHECKBOX

    Private Sub PotenciaSonora_CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PotenciaSonora_CheckBox.CheckedChanged
        PresionSonora_CheckBox.Checked = Not PotenciaSonora_CheckBox.Checked
        Actualizar_Sonido()
    End Sub


    'PRESION_SONORA_MAX
    Private Sub Presion_Sonora_Max_TextBox_Validated(sender As Object, e As System.EventArgs) Handles Presion_Sonora_Max_TextBox.Validated
        ' If parsing leaves the box empty, the room keeps its previous limit.
        Presion_Sonora_Max_TextBox.Text = Simple(Presion_Sonora_Max_TextBox.Text, False)
        If Presion_Sonora_Max_TextBox.Text <> "" Then
            Local_En_Curso.Presion_Sonora_Max = Presion_Sonora_Max_TextBox.Text
        End If
    End Sub

    'POTENCIA_SONORA_MAX
    Private Sub PotenciaSonoraMax_TextBox_Validated(sender As Object, e As System.EventArgs) Handles PotenciaSonoraMax_TextBox.Validated
        ' Same rule as the pressure limit: an empty result after parsing does not overwrite the
        ' stored power limit.
        PotenciaSonoraMax_TextBox.Text = Simple(PotenciaSonoraMax_TextBox.Text, False)
        If PotenciaSonoraMax_TextBox.Text <> "" Then
            Local_En_Curso.Potencia_Sonora_Max = PotenciaSonoraMax_TextBox.Text
        End If
    End Sub

    ''' <summary>
    ''' Enables only the box and unit label of the chosen sound condition and stores that choice in
    ''' the room. Both limits are still kept: a non-empty box is stored, and an empty box is
    ''' refilled from the room.
    ''' </summary>
    Private Sub Actualizar_Sonido()
        PotenciaSonoraMax_TextBox.Enabled = PotenciaSonora_CheckBox.Checked
        Potencia_Sonora_Unidad.Enabled = PotenciaSonora_CheckBox.Checked
        Presion_Sonora_Max_TextBox.Enabled = PresionSonora_CheckBox.Checked
        Presion_Sonora_Unidad.Enabled = PresionSonora_CheckBox.Checked
        Local_En_Curso.Condicion_Presion_Sonora = PresionSonora_CheckBox.Checked

        If Presion_Sonora_Max_TextBox.Text <> "" Then
            Local_En_Curso.Presion_Sonora_Max = Presion_Sonora_Max_TextBox.Text
        Else
            Presion_Sonora_Max_TextBox.Text = Local_En_Curso.Presion_Sonora_Max
        End If

        If PotenciaSonoraMax_TextBox.Text <> "" Then
            Local_En_Curso.Potencia_Sonora_Max = PotenciaSonoraMax_TextBox.Text
        Else
            PotenciaSonoraMax_TextBox.Text = Local_En_Curso.Potencia_Sonora_Max
        End If
    End Sub

    'V_CHECKBOX_CKECHEDCHANGED

    Private Sub V_CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VMax_CheckBox.CheckedChanged, VRes_CheckBox.CheckedChanged
        ' The sender decides which box drives the other. The cross-set fires this handler again
        ' with the other box as sender, and that call sets a state the first box already has, so
        ' the chain stops there.
        If sender Is VMax_CheckBox Then VRes_CheckBox.Checked = Not VMax_CheckBox.Checked Else VMax_CheckBox.Checked = Not VRes_CheckBox.Checked
        Local_En_Curso.Condicion_VMax = VMax_CheckBox.Checked
        V_Max_TextBox.Enabled = VMax_CheckBox.Checked
        V_Res_TextBox.Enabled = VRes_CheckBox.Checked
    End Sub
    'V_RES_TEXTBOX_VALIDATED

    Private Sub V_Res_TextBox_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles V_Res_TextBox.Validated
        ' The residual and maximum velocities are stored as parsed, with no range check.
        V_Res_TextBox.Text = Simple(V_Res_TextBox.Text, False)
        Local_En_Curso.V_Res = V_Res_TextBox.Text
    End Sub
    'V_MAX_TEXTBOX_VALIDATED

    Private Sub V_Max_TextBox_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles V_Max_TextBox.Validated
        V_Max_TextBox.Text = Simple(V_Max_TextBox.Text, False)
        Local_En_Curso.V_Max = V_Max_TextBox.Text
    End Sub

    'ABSRPCION BAJA

    Private Sub AbsorpcionBaja_RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbsorpcionBaja_RadioButton.CheckedChanged
        ' CheckedChanged fires on both the button being cleared and the one being checked. This
        ' test makes ActualizarAcustica_RadioButton run once per switch, for the new choice only.
        If AbsorpcionBaja_RadioButton.Checked Then
            ActualizarAcustica_RadioButton(1)
        End If
    End Sub

    'ABSORPCION_MEDIA

    Private Sub AbsorpcionMedia_RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbsorpcionMedia_RadioButton.CheckedChanged
        If AbsorpcionMedia_RadioButton.Checked Then
            ActualizarAcustica_RadioButton(2)
        End If
    End Sub

    'ABSORPCION_ALTA

    Private Sub AbsorpcionAlta_RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbsorpcionAlta_RadioButton.CheckedChanged
        If AbsorpcionAlta_RadioButton.Checked Then
            ActualizarAcustica_RadioButton(3)
        End If
    End Sub

    'ABSORPCION_PERSONALIZADA

    Private Sub AbsorpcionPersonalizada_RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbsorpcionPersonalizada_RadioButton.CheckedChanged
        If AbsorpcionPersonalizada_RadioButton.Checked Then
            ActualizarAcustica_RadioButton(4)
        End If
    End Sub

    Private Sub ActualizarAcustica_RadioButton(ByVal indice As Integer)
        ' The alfa control is editable only for the custom choice (index 4). The three presets fix
        ' alfa at 0.1, 0.2 and 0.4.
        Alfa_Panel.Enabled = indice = 4
        Select Case indice
            Case 1
                Alfa_NumericUpDown.Value = 0.1D
            Case 2
                Alfa_NumericUpDown.Value = 0.2D
            Case 3
                Alfa_NumericUpDown.Value = 0.4D
            Case 4
                ' The custom choice starts from the room's current alfa. After a preset has been
                ' used, that is the preset value; switching from low to custom, for example,
                ' starts custom at 0.1.
                Alfa_NumericUpDown.Value = Local_En_Curso.Alfa_Acustica
        End Select
        Local_En_Curso.Indice_Absorpcion_Acustica = indice
        ' This stores the preset even if Value was already equal and ValueChanged did not fire.
        ' Custom values are stored by Alfa_NumericUpDown_ValueChanged instead.
        If indice < 4 Then Local_En_Curso.Alfa_Acustica = Alfa_NumericUpDown.Value
        Label_Acustica.Text = Texto_AyudaAbsorpcionLocal(ValorIdioma, indice - 1)
    End Sub

    'ALFA ACUSTICA 
    Private Sub Alfa_NumericUpDown_ValueChanged(sender As System.Object, e As System.EventArgs) Handles Alfa_NumericUpDown.ValueChanged
        ' Every alfa change, whether from a preset or typed by the user, is stored and immediately
        ' recalculates the room's absorption.
        Local_En_Curso.Alfa_Acustica = Alfa_NumericUpDown.Value
        Calcular_Absorpcion(Local_En_Curso)
    End Sub
#End Region


End Class
