' Fills the impulsion form's results panel, media thumbnails and product reference from shared
' state (Resultados_Impulsion, Parametros_Impulsion, Plantilla_Impulsion, Local_En_Curso).
' Actualizar_Resultados formats pressure drop, sound levels, velocities and flows, colours any
' values that exceed the room limits red, then calls ActualizarReferencia_Impulsion to rebuild the
' specification text and reference code. Pintar_Imagen builds one thumbnail per photo, drawing and
' video, and keeps ListaRutas in the same order as the thumbnail controls so the hover and click
' handlers can find each file by the number in the control name. Videos are played, paused and
' stopped through the MCI alias "myWAV".
Imports Microsoft.WindowsAPICodePack.Shell
Partial Public Class Form_Impulsion
    Inherits Form

    ''' <summary>
    ''' Writes the results into the labels and sets their colours; the sound unit labels switch
    ''' between dB(A) and NR according to My.Settings.Print_Proyecto_NR.
    ''' </summary>
    Public Sub Actualizar_Resultados(Optional ByVal Para_Imprimir As Boolean = False)

        Dim Resultados As Estructura_Resultados_Impulsion = Resultados_Impulsion

        ' Flow per diffuser, rounded to a whole number: a Q_Total of 1200 with 8 diffusers shows
        ' 150.
        Calc_QporDif_Label.Text = Math.Round(Local_En_Curso.Q_Total / Parametros_Impulsion.N_Difusores_Impulsion, 0)
        Calc_Ak_Label.Text = Math.Round(Resultados.Ak, 3)
        Calc_Vk_Label.Text = Math.Round(Resultados.Vk, 1)

        Dim Contador As Integer
        ' With a regulating damper or plenum, the results arrays carry three values (indexes 0 to
        ' 2), which are joined with " / " on one label; otherwise only index 0 is shown.
        If Parametros_Impulsion.Compuerta_Seleccionada.Regulacion Or Parametros_Impulsion.Plenum_Seleccionado.Regulacion Then
            Contador = 0

            For i = 0 To 2

                ' And binds tighter than Or, so this reads (long-throw wall nozzles and dP(0) <
                ' 500) or (any other type and dP(0) < 100). The test looks only at index 0 and
                ' gives the same answer on every pass, so the label gets either all three values
                ' or just the first.
                If Plantilla_Impulsion.Tipo_Difusion = "Toberas de largo alcance (pared)" And Resultados.dP(0) < 500 Or Not Plantilla_Impulsion.Tipo_Difusion = "Toberas de largo alcance (pared)" And Resultados.dP(0) < 100 Then
                    Label_ValordP.Text = IIf(Contador = 0, "", Label_ValordP.Text & " / ") & dP_LimitadoSinUnidad(Resultados.dP(Contador), Plantilla_Impulsion.Tipo_Difusion)
                ElseIf Contador = 0 Then
                    Label_ValordP.Text = dP_LimitadoSinUnidad(Resultados.dP(0), Plantilla_Impulsion.Tipo_Difusion)
                End If

                ' The three sound power values are shown only while index 0 is at most 60 and
                ' index 2 is at least 20, on the NR or dB(A) scale that is selected; otherwise
                ' only index 0 is shown.
                If Not My.Settings.Print_Proyecto_NR And Resultados.Lw_dBA_Total(0) <= 60 And Resultados.Lw_dBA_Total(2) >= 20 Or My.Settings.Print_Proyecto_NR And Resultados.Lw_NR(0) <= 60 And Resultados.Lw_NR(2) >= 20 Then
                    Label_ValorLw.Text = IIf(Contador = 0, "", Label_ValorLw.Text & " / ") & LwA_LimitadoSinUnidad(IIf(My.Settings.Print_Proyecto_NR, Resultados.Lw_NR(Contador), Resultados.Lw_dBA_Total(Contador)))
                ElseIf Contador = 0 Then
                    Label_ValorLw.Text = LwA_LimitadoSinUnidad(IIf(My.Settings.Print_Proyecto_NR, Resultados.Lw_NR(Contador), Resultados.Lw_dBA_Total(Contador)))
                End If

                ' Applies the same 60/20 window to sound pressure. Values are picked by Contador,
                ' which runs in step with i from 0 to 2.
                If Not My.Settings.Print_Proyecto_NR And Resultados.Lp_dBA_Total(0) <= 60 And Resultados.Lp_dBA_Total(2) >= 20 Or My.Settings.Print_Proyecto_NR And Resultados.Lp_NR(0) <= 60 And Resultados.Lp_NR(2) >= 20 Then
                    Label_ValorLp.Text = IIf(Contador = 0, "", Label_ValorLp.Text & " / ") & LwA_LimitadoSinUnidad(IIf(My.Settings.Print_Proyecto_NR, Resultados.Lp_NR(Contador), Resultados.Lp_dBA_Total(Contador)))
                ElseIf Contador = 0 Then
                    Label_ValorLp.Text = LwA_LimitadoSinUnidad(IIf(My.Settings.Print_Proyecto_NR, Resultados.Lp_NR(0), Resultados.Lp_dBA_Total(0)))
                End If

                Contador += 1
            Next

        Else
            Label_ValordP.Text = dP_LimitadoSinUnidad(Resultados.dP(0), Plantilla_Impulsion.Tipo_Difusion)
            Label_ValorLw.Text = LwA_LimitadoSinUnidad(IIf(My.Settings.Print_Proyecto_NR, Resultados.Lw_NR(0), Resultados.Lw_dBA_Total(0)))
            Label_ValorLp.Text = LwA_LimitadoSinUnidad(IIf(My.Settings.Print_Proyecto_NR, Resultados.Lp_NR(0), Resultados.Lp_dBA_Total(0)))
        End If

        'Para ponerle el color negro a los datos de salida (resultados)
        Label_ValorLw.ForeColor = Color.Black
        ' All sound labels are reset to black here, so a value coloured red on an earlier call
        ' does not stay red.
        Label_Lw.ForeColor = Color.Black
        Label_LwUnidad.ForeColor = Color.Black
        Label_ValorLp.ForeColor = Color.Black
        Label_Lp.ForeColor = Color.Black
        Label_LpUnidad.ForeColor = Color.Black

        'Comprobando los limites de Lwa y Lp0
        Dim Incumplimento_Local As Boolean

        ' Exactly one of the four terms can apply. With a pressure condition, Lp on the active
        ' scale is compared with Presion_Sonora_Max; without it, Lw is compared with
        ' Potencia_Sonora_Max. Example: Lp_dBA_Total(0) = 38 against a maximum of 35 in dB(A) mode
        ' turns the Lp labels red.
        Incumplimento_Local = (Local_En_Curso.Condicion_Presion_Sonora And My.Settings.Print_Proyecto_NR And Resultados.Lp_NR(0) > Local_En_Curso.Presion_Sonora_Max)
        Incumplimento_Local = (Local_En_Curso.Condicion_Presion_Sonora And Not My.Settings.Print_Proyecto_NR And Resultados.Lp_dBA_Total(0) > Local_En_Curso.Presion_Sonora_Max) Or Incumplimento_Local

        Incumplimento_Local = (Not Local_En_Curso.Condicion_Presion_Sonora And My.Settings.Print_Proyecto_NR And Resultados.Lw_NR(0) > Local_En_Curso.Potencia_Sonora_Max) Or Incumplimento_Local
        Incumplimento_Local = (Not Local_En_Curso.Condicion_Presion_Sonora And Not My.Settings.Print_Proyecto_NR And Resultados.Lw_dBA_Total(0) > Local_En_Curso.Potencia_Sonora_Max) Or Incumplimento_Local

        ' Only the quantity that was actually checked is coloured red: Lp with a pressure
        ' condition, Lw without one.
        If Incumplimento_Local And Local_En_Curso.Condicion_Presion_Sonora Then
            Label_ValorLp.ForeColor = Color.Red
            Label_Lp.ForeColor = Color.Red
            Label_LpUnidad.ForeColor = Color.Red
        ElseIf Incumplimento_Local And Not Local_En_Curso.Condicion_Presion_Sonora Then
            Label_ValorLw.ForeColor = Color.Red
            Label_Lw.ForeColor = Color.Red
            Label_LwUnidad.ForeColor = Color.Red
        End If

        'Gestionando la velocidad
        If Resultados.Vel_max > 0 Then
            ' Maximum velocity is red when it reaches or exceeds V_Max and Condicion_VMax is set.
            ' This branch does not require Cargado, but the "-" placeholder is written only when
            ' Cargado is true; otherwise the labels are left as they were.
            Vel_Max_Label.Text = Math.Round(Resultados.Vel_max, 2).ToString
            If Resultados.Vel_max >= Local_En_Curso.V_Max And Local_En_Curso.Condicion_VMax Then
                Vel_Max_Label.ForeColor = Color.Red
                Vel_Max_Unidad_Label.ForeColor = Color.Red
                Label_vmax.ForeColor = Color.Red
            Else
                Vel_Max_Unidad_Label.ForeColor = Color.Black
                Vel_Max_Label.ForeColor = Color.Black
                Label_vmax.ForeColor = Color.Black
            End If
        ElseIf Module_Calculo.Cargado Then
            Vel_Max_Label.Text = "-"
            Vel_Max_Unidad_Label.ForeColor = Color.Black
            Vel_Max_Label.ForeColor = Color.Black
            Label_vmax.ForeColor = Color.Black
        End If

        ' Residual velocity is flagged against V_Res only when Condicion_VMax is false, which is
        ' the opposite of the maximum-velocity check.
        If Resultados.Vel_res > 0 And Module_Calculo.Cargado Then
            Vel_Res_Label.Text = Math.Round(Resultados.Vel_res, 2).ToString
            If Resultados.Vel_res >= Local_En_Curso.V_Res And Not Local_En_Curso.Condicion_VMax Then
                Vel_Res_Label.ForeColor = Color.Red
                Vel_Res_Unidad_Label.ForeColor = Color.Red
                Label_vres.ForeColor = Color.Red
            Else
                Vel_Res_Unidad_Label.ForeColor = Color.Black
                Vel_Res_Label.ForeColor = Color.Black
                Label_vres.ForeColor = Color.Black
            End If
        ElseIf Module_Calculo.Cargado Then
            Vel_Res_Label.Text = "-"
            Vel_Res_Unidad_Label.ForeColor = Color.Black
            Vel_Res_Label.ForeColor = Color.Black
            Label_vres.ForeColor = Color.Black
        End If

        ' A zero Delta_Tx or Qx is shown as "-" and not as 0, and only after a calculation has
        ' been loaded.
        If Not Resultados.Delta_Tx = 0 And Module_Calculo.Cargado Then
            Delta_Tx_Label.Text = Math.Round(Resultados.Delta_Tx, 1).ToString
        ElseIf Module_Calculo.Cargado Then
            Delta_Tx_Label.Text = "-"
        End If

        If Not Resultados.Qx = 0 And Module_Calculo.Cargado Then
            Qx_Label.Text = Math.Round(Resultados.Qx, 1)
        ElseIf Module_Calculo.Cargado Then
            Qx_Label.Text = "-"
        End If

        ' Clears only this local variable; Resultados_Impulsion itself is not changed here.
        Resultados = Nothing

        ' The frequency plot and the reference text are refreshed after the labels, on every call
        ' to this method.
        Trazar_Lw_PorFreq(False)
        ActualizarReferencia_Impulsion()

        'Resetear elementos de retorno
        If Plantilla_Impulsion.Impulsion_Retorno Then
            ' For an impulsion-return template, the room's return flag is cleared every time the
            ' results are refreshed.
            Local_En_Curso.Retorno_Activo = False
        End If

        ' Builds the footnote that the asterisks point to. With regulation and return it reads
        ' "(*) <damper text> - <return text>"; with only one of them, there is no separator; with
        ' neither, just "(*) ".
        Label_TextoComentario.Text = "(*) " & IIf(Parametros_Impulsion.Compuerta_Seleccionada.Regulacion Or Parametros_Impulsion.Plenum_Seleccionado.Regulacion, Texto_Compuerta(ValorIdioma), "") & IIf(Plantilla_Impulsion.Impulsion_Retorno, IIf(Parametros_Impulsion.Compuerta_Seleccionada.Regulacion Or Parametros_Impulsion.Plenum_Seleccionado.Regulacion, " - ", "") & Texto_Impulsion_Retorno(ValorIdioma), "")

        ' The units are set from scratch on every call, so the " *" appended below never builds up
        ' across calls.
        Label_DeltaPUnidad.Text = "Pa"
        If Not My.Settings.Print_Proyecto_NR Then
            Label_LwUnidad.Text = "dB(A)"
            Label_LpUnidad.Text = "dB(A)"
        Else
            Label_LwUnidad.Text = "NR"
            Label_LpUnidad.Text = "NR"
        End If
        ' The asterisk ties the Lw, Lp and Pa units to the footnote written above.
        If Parametros_Impulsion.Compuerta_Seleccionada.Regulacion Or Parametros_Impulsion.Plenum_Seleccionado.Regulacion Or Plantilla_Impulsion.Impulsion_Retorno Then
            Label_LwUnidad.Text += " *"
            Label_LpUnidad.Text += " *"
            Label_DeltaPUnidad.Text = "Pa *"
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the thumbnail strip and ListaRutas together. The first entry is then shown in the
    ''' main picture box, so the template is expected to give at least one path; ListaRutas(0) has
    ''' nothing to read otherwise.
    ''' </summary>
    Public Sub Pintar_Imagen()

        ListaRutas.Clear()
        Thumbnails_FlowLayoutPanel.Controls.Clear()
        Dim i As Integer
        Dim PictureBox As PictureBox

        With Plantilla_Impulsion

            ' Ruta_Foto is read without a Nothing check, whereas Ruta_Plano and Ruta_Video are
            ' checked first.
            For i = 0 To .Ruta_Foto.Count - 1
                PictureBox = New PictureBox
                PictureBox.SizeMode = PictureBoxSizeMode.Zoom
                PictureBox.Dock = DockStyle.Bottom
                PictureBox.Height = 45
                PictureBox.Width = 45
                PictureBox.BorderStyle = BorderStyle.FixedSingle
                ' The number in the name is the index of this file in ListaRutas; PB_MouseEnter
                ' parses it back, and the leading letter tells photos ("F") from videos ("V").
                PictureBox.Name = "F" & CStr(i)

                AddHandler PictureBox.MouseEnter, AddressOf PB_MouseEnter

                ' The path is added before the thumbnail is read, so ListaRutas(i) is this photo.
                ' Files are looked up under the Ruta_Data folder.
                ListaRutas.Add(Ruta_Data & Plantilla_Impulsion.Ruta_Foto(i))
                Using Photo = ShellFile.FromFilePath(ListaRutas(i))
                    PictureBox.Image = Photo.Thumbnail.LargeBitmap
                End Using

                Thumbnails_FlowLayoutPanel.Controls.Add(PictureBox)

            Next

            If Not .Ruta_Plano Is Nothing Then
                For i = 0 To .Ruta_Plano.Count - 1
                    PictureBox = New PictureBox
                    PictureBox.SizeMode = PictureBoxSizeMode.Zoom
                    PictureBox.Dock = DockStyle.Bottom
                    PictureBox.Height = 45
                    PictureBox.Width = 45
                    PictureBox.BorderStyle = BorderStyle.FixedSingle
                    ' Before Add, the control count equals the number of paths already listed, so
                    ' "F" & count and ListaRutas(count) both point at the path added just below.
                    PictureBox.Name = "F" & CStr(Thumbnails_FlowLayoutPanel.Controls.Count)

                    AddHandler PictureBox.MouseEnter, AddressOf PB_MouseEnter

                    ListaRutas.Add(Ruta_Data & Plantilla_Impulsion.Ruta_Plano(i))
                    Using Photo = ShellFile.FromFilePath(ListaRutas(Thumbnails_FlowLayoutPanel.Controls.Count))
                        PictureBox.Image = Photo.Thumbnail.LargeBitmap
                    End Using

                    Thumbnails_FlowLayoutPanel.Controls.Add(PictureBox)

                Next
            End If

            If Not .Ruta_Video Is Nothing Then
                For i = 0 To .Ruta_Video.Count - 1
                    PictureBox = New PictureBox
                    ' Video thumbnails are stretched to fill the box, while photos and drawings
                    ' use Zoom, which keeps their proportions.
                    PictureBox.SizeMode = PictureBoxSizeMode.StretchImage
                    PictureBox.Dock = DockStyle.Bottom
                    PictureBox.Height = 45
                    PictureBox.Width = 45
                    PictureBox.BorderStyle = BorderStyle.FixedSingle
                    PictureBox.Name = "V" & CStr(Thumbnails_FlowLayoutPanel.Controls.Count)

                    AddHandler PictureBox.MouseEnter, AddressOf PB_MouseEnter
                    ' Only video thumbnails get the click handler, which pauses and resumes
                    ' playback.
                    AddHandler PictureBox.MouseClick, AddressOf PB_Click

                    ListaRutas.Add(Ruta_Data & Plantilla_Impulsion.Ruta_Video(i))
                    Using Video = ShellFile.FromFilePath(ListaRutas(Thumbnails_FlowLayoutPanel.Controls.Count))
                        PictureBox.Image = Video.Thumbnail.LargeBitmap
                    End Using

                    Thumbnails_FlowLayoutPanel.Controls.Add(PictureBox)

                Next
            End If
        End With

        'Parar video
        mciSendString("close myWAV", vbNullString, 0, 0)

        'PANEL DE VISUALIZACION DEL ESQUEMA
        Imagen_PictureBox.Image = Image.FromFile(ListaRutas(0).Replace("\", IO.Path.DirectorySeparatorChar))
        ' The enlarge button applies to still images, so it is shown again after the first entry
        ' is loaded.
        Ampliar_Foto_button.Visible = True

        Actualizar_Fichas_Tecnicas()
        Actualizar_BIM()

    End Sub

    ''' <summary>
    ''' Hovering a thumbnail shows its file: for example, the name "V7" gives index 7, and
    ''' ListaRutas(7) is played as a video.
    ''' </summary>
    Private Sub PB_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)

        Dim SeleccionID As Integer = 0
        Dim texto As String = ""

        ' Every character after the first is collected, so indexes of two or more digits parse
        ' correctly.
        For c As Integer = 1 To CType(sender, PictureBox).Name.Length - 1
            texto = texto & CType(sender, PictureBox).Name(c)

        Next c

        SeleccionID = CInt(texto)

        If CType(sender, PictureBox).Name(0) = "V" Then
            Ampliar_Foto_button.Visible = False
            ReproducirVideo(ListaRutas(SeleccionID))
            ' A new hover always starts in the playing state, so the next click pauses.
            VideoEnPausa = False
        Else
            Ampliar_Foto_button.Visible = True
            ' Any playing video is closed before a still image replaces it.
            mciSendString("close myWAV", vbNullString, 0, 0)
            Imagen_PictureBox.Image = Image.FromFile(ListaRutas(SeleccionID).Replace("\", IO.Path.DirectorySeparatorChar))
        End If

    End Sub

    Private Sub PB_Click(ByVal sender As Object, ByVal e As EventArgs)

        ' Toggles the video through the MCI alias, and VideoEnPausa records which command to send
        ' next.
        If CType(sender, PictureBox).Name(0) = "V" Then
            If VideoEnPausa Then
                VideoEnPausa = False
                mciSendString("resume myWAV", vbNullString, 0, 0)
            Else
                VideoEnPausa = True
                mciSendString("pause myWAV", vbNullString, 0, 0)
            End If
        End If

    End Sub

    Private Sub Ampliar_Foto_button_Click(sender As Object, e As EventArgs) Handles Ampliar_Foto_button.Click
        ' Opens the enlarged view with the fixed key "Difusion-Foto".
        Ampliar_Dibujo("Difusion-Foto")
    End Sub

    ''' <summary>
    ''' Does nothing unless the room's impulsion is active. It builds two strings: a readable
    ''' specification (model, accessory descriptions, dimensions, brand) and a compact reference
    ''' code. Both are stored on Local_En_Curso and shown on the labels.
    ''' </summary>
    Public Sub ActualizarReferencia_Impulsion()

        If Local_En_Curso.Impulsion_Activa Then

            Dim RefPlantilla_Impulsion As String

            Dim SufijoRegulacion As String
            Dim SufijoPlenum As String
            Dim SufijoFiltro As String

            Dim SufijoTextoRegulacion As String
            Dim SufijoTextoPlenum As String
            Dim SufijoTextoFiltro As String

            Dim EspecificacionesDimensiones As String

            With Plantilla_Impulsion


                SufijoRegulacion = ""
                SufijoTextoRegulacion = ""
                ' "Airflow" and "CaltaLio" use the standard reference columns. Any other brand
                ' uses the _Daldera ones. "-" means no accessory, and then no suffix is added.
                If My.Settings.Marca = "Airflow" Or My.Settings.Marca = "CaltaLio" Then
                    If Not Parametros_Impulsion.Compuerta_Seleccionada.Referencia_Compuerta = "-" Then
                        SufijoRegulacion = "+" & Parametros_Impulsion.Compuerta_Seleccionada.Referencia_Compuerta
                        SufijoTextoRegulacion = " " & Texto_Con(ValorIdioma) & " " & Parametros_Impulsion.Compuerta_Seleccionada.Descripcion_Compuerta(ValorIdioma)
                    End If
                Else
                    If Not Parametros_Impulsion.Compuerta_Seleccionada.Referencia_Compuerta_Daldera = "-" Then
                        SufijoRegulacion = "+" & Parametros_Impulsion.Compuerta_Seleccionada.Referencia_Compuerta_Daldera
                        SufijoTextoRegulacion = " " & Texto_Con(ValorIdioma) & " " & Parametros_Impulsion.Compuerta_Seleccionada.Descripcion_Compuerta(ValorIdioma)
                    End If
                End If

                SufijoPlenum = ""
                SufijoTextoPlenum = ""
                If My.Settings.Marca = "Airflow" Or My.Settings.Marca = "CaltaLio" Then
                    If Not Parametros_Impulsion.Plenum_Seleccionado.Referencia_Plenum = "-" Then
                        SufijoPlenum = "+" & Parametros_Impulsion.Plenum_Seleccionado.Referencia_Plenum
                        SufijoTextoPlenum = " " & Texto_Con(ValorIdioma) & " " & Parametros_Impulsion.Plenum_Seleccionado.Descripcion_Plenum(ValorIdioma)
                    End If
                Else
                    If Not Parametros_Impulsion.Plenum_Seleccionado.Referencia_Plenum_Daldera = "-" Then
                        SufijoPlenum = "+" & Parametros_Impulsion.Plenum_Seleccionado.Referencia_Plenum_Daldera
                        SufijoTextoPlenum = " " & Texto_Con(ValorIdioma) & " " & Parametros_Impulsion.Plenum_Seleccionado.Descripcion_Plenum(ValorIdioma)
                    End If
                End If

                SufijoFiltro = ""
                SufijoTextoFiltro = ""
                ' A filter adds its description whenever it is defined, but adds its code only
                ' when the reference is not "-". It is joined with "-", where the damper and
                ' plenum codes use "+".
                If Not Parametros_Impulsion.Filtro_Seleccionado Is Nothing Then
                    If Parametros_Impulsion.Filtro_Seleccionado.Filtro_Definido Then
                        If Not Parametros_Impulsion.Filtro_Seleccionado.Referencia_Filtro = "-" Then SufijoFiltro = "-" & Parametros_Impulsion.Filtro_Seleccionado.Referencia_Filtro
                        SufijoTextoFiltro = " " & Texto_Con(ValorIdioma) & " " & Parametros_Impulsion.Filtro_Seleccionado.Descripcion_Filtro(ValorIdioma)
                    End If
                End If

                EspecificacionesDimensiones = ""

                Dim SufijoDimLargo As String = ""
                Dim SufijoDimAlto As String = ""
                Dim EspDimLargo As String = ""

                ' The reference code shows a unit only for inches (''), while the specification
                ' always shows the unit. Example: 24 by 12 inches gives " 24'' x 12''" in the
                ' reference; 600 by 300 in mm gives " 600 x 300".
                If Plantilla_Impulsion.Longitud_Unidad = "''" Then
                    SufijoDimLargo = "''"
                End If
                If Plantilla_Impulsion.Altura_Unidad = "''" Then
                    SufijoDimAlto = "''"
                End If

                With Parametros_Impulsion
                    If Plantilla_Impulsion.Altura_Desactivada Then
                        ' When height is disabled, only the nominal length is used in both
                        ' strings.
                        EspecificacionesDimensiones = " " & TextoDimension(ValorIdioma) & " " & .Longitud_Nominal & Plantilla_Impulsion.Longitud_Unidad
                        EspDimLargo = " " & .Longitud_Nominal & SufijoDimLargo
                    Else
                        EspecificacionesDimensiones = " " & TextoDimension(ValorIdioma) & " " & .Longitud_Nominal & Plantilla_Impulsion.Longitud_Unidad & "x" & .Altura_Nominal & Plantilla_Impulsion.Altura_Unidad
                        EspDimLargo = " " & .Longitud_Nominal & SufijoDimLargo & " x " & .Altura_Nominal & SufijoDimAlto
                    End If
                End With

                ' The brand name in the specification always comes from My.Settings.Marca.
                Local_En_Curso.EspecificacionImpulsion = .Modelo(ValorIdioma) & SufijoTextoRegulacion & SufijoTextoPlenum & SufijoTextoFiltro & EspecificacionesDimensiones & " " & TextoMarca(ValorIdioma) & " " & My.Settings.Marca
                Especificacion_Label.Text = Local_En_Curso.EspecificacionImpulsion

                ' The model code is taken from RefDaldera by default and from Referencia for the
                ' two brands named above, matching the choice made for the accessory columns.
                RefPlantilla_Impulsion = .RefDaldera

                If My.Settings.Marca = "Airflow" Or My.Settings.Marca = "CaltaLio" Then
                    RefPlantilla_Impulsion = .Referencia
                End If

                ' Example: model "R", damper "C1", no plenum, filter "F7" and 600 x 300 give
                ' "R+C1-F7 600 x 300".
                Local_En_Curso.ReferenciaCompletaImpulsion = RefPlantilla_Impulsion & SufijoRegulacion & SufijoPlenum & SufijoFiltro & EspDimLargo
                Referencia_Label.Text = Local_En_Curso.ReferenciaCompletaImpulsion
                REF2.Text = Local_En_Curso.ReferenciaCompletaImpulsion

            End With

        End If


    End Sub


    ''' <summary>
    ''' Removes the impulsion only after the user confirms; pressing Cancel, or having no active
    ''' impulsion, leaves everything unchanged.
    ''' </summary>
    Private Sub Cancelar_Button_Click(sender As Object, e As EventArgs) Handles Cancelar_Button.Click

        If Local_En_Curso.Impulsion_Activa Then
            If MsgBox(Aviso_Eliminar(ValorIdioma), MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                ' Deactivates the impulsion, clears the chosen article flag and empties the
                ' article list before the form and drawing are refreshed.
                Local_En_Curso.Impulsion_Activa = False
                Parametros_Impulsion.Articulo_Daldera_Definido = False
                Parametros_Impulsion.ListaArticulos.Clear()

                ' The form and drawing are refreshed only after the state above has been cleared,
                ' so they redraw without the removed impulsion.
                Actualizar_Formulario(False, False)
                Actualizar_Dibujo(False)
            End If
        End If

    End Sub

End Class
