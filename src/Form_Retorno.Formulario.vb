' Form_Retorno shows and edits the return-air settings of the record held in Local_En_Curso.
' Actualizar_Formulario drives a refresh: it copies that record's Plantilla_Retorno,
' Parametros_Retorno and Resultados_Retorno into shared variables, relabels the form through
' Cambiar_Idioma, fills the size lists through Actualizar_Longitud_Altura, restores the stored
' selections and finally runs Calcular_Formulario. While controls are being filled, the shared
' Desactivar_Calculo flag stays True so that change handlers such as
' Altura_NumericUpDown_ValueChanged store values without recalculating. Technical-sheet and BIM
' lists get a new ImageList on each refresh. ReproducirVideo plays a file inside Imagen_PictureBox
' through MCI command strings.
Partial Public Class Form_Retorno
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Sends several MCI command strings under one fixed alias, in order: close, open, size, play,
    ''' mute. The return codes of mciSendString are never checked, so a failed step does not stop
    ''' the later ones.
    ''' </summary>
    Private Sub ReproducirVideo(Ruta As String)
        Dim myAlias As String
        Dim CadenaComando As String
        Dim retorno As String

        myAlias = "myWav"

        ' Closing the alias first lets a second call reopen the same alias with a new file.
        CadenaComando = "close " + myAlias
        mciSendString(CadenaComando, Nothing, 0, 0)

        ' The path is wrapped in Chr(34) quotes so that paths with spaces parse as one argument.
        ' Passing the picture box handle as parent with style child makes the video draw inside
        ' that control.
        CadenaComando = "open " & Chr(34) & Ruta & Chr(34) & " type mpegvideo alias " & myAlias & " parent " & Imagen_PictureBox.Handle.ToInt32() & " style child"
        retorno = Nothing
        mciSendString(CadenaComando, retorno, 0, 0)

        ' Uses the box size at call time; the video window does not follow later resizes of the
        ' box.
        CadenaComando = "put " & myAlias & " window at 0 0 " & Imagen_PictureBox.Width & " " & Imagen_PictureBox.Height
        retorno = Nothing
        mciSendString(CadenaComando, retorno, 0, 0)

        CadenaComando = "resume " + myAlias
        retorno = Nothing
        mciSendString(CadenaComando, retorno, 0, 0)

        ' Volume 0 mutes the clip, so only the picture plays.
        CadenaComando = "setaudio " + myAlias + " volume to 0"
        retorno = Nothing
        mciSendString(CadenaComando, retorno, 0, 0)
    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Dock = DockStyle.Fill
        ' Clearing the flag here lets change handlers recalculate until Actualizar_Formulario sets
        ' it again.
        Desactivar_Calculo = False

        ToolTip_Articulo.IsBalloon = True
        ToolTip_Articulo.InitialDelay = 250

    End Sub

    ''' <summary>
    ''' Each text comes from a lookup indexed by ValorIdioma. Altura_Texto_Label is first given the
    ''' generic text and then overwritten with the template's own text when return is active.
    ''' </summary>
    Public Sub Cambiar_Idioma()


        Me.Text = Titulo_Formulario_Texto(ValorIdioma)
        Me.Label_Caudal.Text = Caudal_Texto(ValorIdioma)
        Me.Label_AlturaInstalacion.Text = Ajuste_Texto(ValorIdioma)
        Me.Altura_Texto_Label.Text = Altura_Texto(ValorIdioma)
        Me.Label_Resultados.Text = Resultados_Texto(ValorIdioma)
        Me.Label_DetallesProducto.Text = Titulo_DetallesProducto_Retorno(ValorIdioma)
        Me.Texto_Referencia_Difusor.Text = Texto_Referencia(ValorIdioma)
        Me.Label_Difusor.Text = Difusor_GroupBox_Text(ValorIdioma)

        If Local_En_Curso.Retorno_Activo = True Then
            UnidadAltura_Label.Text = Plantilla_Retorno.Altura_Unidad_Retorno
            Longitud_Label.Text = Plantilla_Retorno.Longitud_Texto_Retorno(ValorIdioma)
            Altura_Texto_Label.Text = Plantilla_Retorno.Altura_Texto_Retorno(ValorIdioma)
        End If
        Me.Titulo_Cantidad.Text = Cantidad_Texto(ValorIdioma)

        Me.Label_FichaTecnica.Text = TextoFichasTecnicas(ValorIdioma)
        Me.DefinirProductoOV_Button.Text = Texto_SeleccionarArticulos(ValorIdioma)
        Me.Compuerta_Label.Text = Compuerta_Texto(ValorIdioma)
        Me.Plenum_Label.Text = Plenum_Texto(ValorIdioma)
        Me.Filtro_Label.Text = Filtro_Texto(ValorIdioma)

        Actualizar_CaudalImpulsion()
        Me.Label_Q0.Text = Texto_CaudalPorDifusor(ValorIdioma)
        Me.Label_Ak.Text = Texto_Ak(ValorIdioma)
        Me.Label_vk.Text = Texto_Vk(ValorIdioma)
        Me.Label_DeltaP.Text = Texto_Dp(ValorIdioma)
        Me.Label_Lw.Text = Texto_Lw(ValorIdioma)
        Me.Label_Lp.Text = Texto_Lp(ValorIdioma)

        ' When return is inactive the note stays hidden. When active, it shows only if the
        ' selected gate or plenum has Regulacion set.
        If Not Local_En_Curso.Retorno_Activo Then
            Me.Label_TextoComentario.Visible = False
        End If
        If Local_En_Curso.Retorno_Activo Then
            ActualizarReferencia_Retorno()
            Me.Label_TextoComentario.Text = "(*) " + Texto_Compuerta(ValorIdioma)

            Me.Label_TextoComentario.Visible = _
                Local_En_Curso.Parametros_Retorno_Local.Compuerta_Seleccionada.Regulacion Or _
                Local_En_Curso.Parametros_Retorno_Local.Plenum_Seleccionado.Regulacion
        End If

    End Sub

    ''' <summary>
    ''' Setting Desactivar_Calculo first matters: assigning Altura_NumericUpDown.Value and combo
    ''' selections below fires handlers that would otherwise recalculate with half-filled data. The
    ''' flag is set back to False only on the Retorno_Activo branch at the end.
    ''' </summary>
    Public Sub Actualizar_Formulario(Optional Para_Imprimir As Boolean = False)

        Desactivar_Calculo = True

        If Local_En_Curso.Retorno_Activo = True Then
            Plantilla_Retorno = Local_En_Curso.Plantilla_Retorno_Local
            Parametros_Retorno = Local_En_Curso.Parametros_Retorno_Local
            Resultados_Retorno = Local_En_Curso.Resultados_Retorno_Local
        Else
            ' With return inactive these become Nothing; every later use below sits inside a
            ' Retorno_Activo check.
            Plantilla_Retorno = Nothing
            Parametros_Retorno = Nothing
            Resultados_Retorno = Nothing
        End If

        Cambiar_Idioma()

        Actualizar_CaudalImpulsion()
        ' With the default flag set, the return flow follows the supply total, e.g. Q_Total 1200
        ' makes the box show 1200.
        If Local_En_Curso.CaudalRetorno_Defecto Then
            Local_En_Curso.Q_Total_Retorno = Local_En_Curso.Q_Total
        End If
        Q_Retorno_TextBox.Text = Local_En_Curso.Q_Total_Retorno

        Referencia_Label.Text = ""
        If Local_En_Curso.Retorno_Activo = True Then
            With Local_En_Curso
                ' Maximum is set before Value so the value assigned below falls in range;
                ' NumericUpDown throws when Value lies outside Minimum..Maximum.
                Altura_NumericUpDown.Maximum = .Altura_Local
                Altura_NumericUpDown.Minimum = 0

                If Plantilla_Retorno.Tipo_Difusion_Retorno = "Rejillas" Then
                    Altura_NumericUpDown.Enabled = True
                    ' A height of 0 means unset and takes the room height, as does a height above
                    ' the room height. Products that are not grilles are always forced to the room
                    ' height.
                    If Parametros_Retorno.Altura_Retorno = 0 OrElse Parametros_Retorno.Altura_Retorno > .Altura_Local Then
                        Parametros_Retorno.Altura_Retorno = .Altura_Local
                    End If
                Else
                    Altura_NumericUpDown.Enabled = False
                    Parametros_Retorno.Altura_Retorno = .Altura_Local
                End If
                ' This assignment raises ValueChanged, which writes the same height back but skips
                ' Calcular_Lw while the flag is True. Example: Altura_Local 3 with a stored height
                ' of 4.5 shows 3.
                Altura_NumericUpDown.Value = Parametros_Retorno.Altura_Retorno
            End With

            Panel_Acustico.Visible = Not Plantilla_Retorno.Sonido_Desactivado

        End If

        If Local_En_Curso.Retorno_Activo = True Then

            Me.Panel_Medidas.Visible = True

            With Plantilla_Retorno

                Me.Longitud_Label.Text = .Longitud_Texto_Retorno(ValorIdioma)
                Me.Altura_Texto_Label.Text = .Altura_Texto_Retorno(ValorIdioma)

                Me.Referencia_Label.Text = .Referencia_retorno

                Me.Panel_Altura.Visible = Not .Altura_Desactivada_Retorno
                ' This must run before the combo searches below, because it sets the combo
                ' DataSource whose items they scan.
                Actualizar_Longitud_Altura()

            End With

            Numero_UTE_NumericUpDown.Value = Parametros_Retorno.Numero_Difusores_Retorno

            With Parametros_Retorno

                ' Finds the index of the stored length in the combo; if several items match, the
                ' last one wins. With no match, index 0 is selected and the stored value is
                ' overwritten. Example: items 600, 800, 1000 and stored 900 select 600.
                Dim Longitud_Inicio = 0
                Dim i = 0
                For Each elem As Object In Longitud_Nominal_ComboBox.Items
                    If .Longitud_Nominal_Retorno = elem Then
                        Longitud_Inicio = i
                    End If
                    i += 1
                Next
                Longitud_Nominal_ComboBox.SelectedIndex = Longitud_Inicio
                .Longitud_Nominal_Retorno = Longitud_Nominal_ComboBox.SelectedItem


                ' Height selection is restored the same way, but only when the template uses a
                ' height.
                If Plantilla_Retorno.Altura_Desactivada_Retorno = False Then
                    Dim Altura_Inicio = 0
                    i = 0
                    For Each elem As Object In Altura_Nominal_ComboBox.Items
                        If .Altura_Nominal_Retorno = elem Then
                            Altura_Inicio = i
                        End If
                        i += 1
                    Next
                    Altura_Nominal_ComboBox.SelectedIndex = Altura_Inicio
                    .Altura_Nominal_Retorno = Altura_Nominal_ComboBox.SelectedItem
                End If

                ' Each selector is shown only when the template offers more than one option. Its
                ' RegistrarValor call still runs when the selector is hidden.
                Compuerta_ComboBox.Visible = Plantilla_Retorno.Lista_Compuerta.Count > 1
                Compuerta_Label.Visible = Compuerta_ComboBox.Visible

                Compuerta_ComboBox_RegistrarValor()

                Plenum_ComboBox.Visible = Plantilla_Retorno.Lista_Plenum.Count > 1
                Plenum_Label.Visible = Plenum_ComboBox.Visible

                Plenum_ComboBox_RegistrarValor()

                Filtro_ComboBox.Visible = Plantilla_Retorno.Lista_Filtro.Count > 1
                Filtro_Label.Visible = Filtro_ComboBox.Visible

                filtro_ComboBox_RegistrarValor()
            End With

        Else
            Me.Panel_Medidas.Visible = False
        End If

        ' The article panel is hidden for the Airflow brand even when return is active.
        Articulo_Panel.Visible = Local_En_Curso.Retorno_Activo And Not My.Settings.Marca = "Airflow"

        Label_DeltaPUnidad.Text = "Pa"

        ' The print setting picks NR or dB(A) as the sound unit.
        If Not My.Settings.Print_Proyecto_NR Then
            Me.Label_LwUnidad.Text = "dB(A)"
            Me.Label_LpUnidad.Text = "dB(A)"
        Else
            Me.Label_LwUnidad.Text = "NR"
            Me.Label_LpUnidad.Text = "NR"
        End If

        ' An asterisk on the units marks values affected by a regulating gate or plenum;
        ' Label_TextoComentario carries the matching note.
        Label_TextoComentario.Visible = False
        If Local_En_Curso.Retorno_Activo Then
            If Parametros_Retorno.Compuerta_Seleccionada.Regulacion Or Parametros_Retorno.Plenum_Seleccionado.Regulacion Then
                Me.Label_LwUnidad.Text = Label_LwUnidad.Text + " *"
                Me.Label_LpUnidad.Text = Label_LpUnidad.Text + " *"
                Me.Label_DeltaPUnidad.Text = "Pa *"
            End If

            Label_TextoComentario.Visible = _
                Parametros_Retorno.Compuerta_Seleccionada.Regulacion Or _
                Parametros_Retorno.Plenum_Seleccionado.Regulacion

            ' Recalculation runs only here, after every control holds its final value.
            Desactivar_Calculo = False
            Calcular_Formulario(Para_Imprimir)

        End If

    End Sub

    ''' <summary>
    ''' The brand setting picks which list of sheet paths to show; any other brand leaves the list
    ''' empty. Each item's image index equals its position, which matches the order in which icons
    ''' are added to imgList.
    ''' </summary>
    Private Sub Actualizar_Fichas_Tecnicas()
        Me.FichaTecnica_ListView.Items.Clear()

        Dim imgList As New ImageList

        With Plantilla_Retorno

            Select Case My.Settings.Marca

                Case "Airflow"
                    If Not .Ruta_Fichas_Producto Is Nothing Then
                        For doc = 0 To .Ruta_Fichas_Producto.Count - 1
                            ' The Airflow case uses the Insert overload without a key. The other
                            ' brands also pass the path as the item key.
                            FichaTecnica_ListView.Items.Insert(doc, ExtraeNombreAF(.Ruta_Fichas_Producto(doc)), doc)
                            imgList.Images.Add(MiImpulsion.IconoFicha(Ruta_Data + .Ruta_Fichas_Producto(doc).ToString))
                        Next
                    End If

                Case "Daldera"
                    If Not .Ruta_Fichas_Producto_Daldera Is Nothing Then
                        For doc = 0 To .Ruta_Fichas_Producto_Daldera.Count - 1
                            FichaTecnica_ListView.Items.Insert(doc, .Ruta_Fichas_Producto_Daldera(doc), ExtraeNombreDaldera(.Ruta_Fichas_Producto_Daldera(doc)), doc)
                            imgList.Images.Add(MiImpulsion.IconoFicha(Ruta_Data + .Ruta_Fichas_Producto_Daldera(doc).ToString))
                        Next
                    End If

                Case "CaltaLio"
                    If Not .Ruta_Fichas_Producto_FG Is Nothing Then
                        For doc = 0 To .Ruta_Fichas_Producto_FG.Count - 1
                            FichaTecnica_ListView.Items.Insert(doc, .Ruta_Fichas_Producto_FG(doc), ExtraeNombreAF(.Ruta_Fichas_Producto_FG(doc)), doc)
                            imgList.Images.Add(MiImpulsion.IconoFicha(Ruta_Data + .Ruta_Fichas_Producto_FG(doc).ToString))
                        Next
                    End If

            End Select

        End With


        ' The new list is attached before the old one is disposed, so the ListView never points at
        ' a disposed ImageList.
        Dim imgListAnterior As ImageList = Me.FichaTecnica_ListView.SmallImageList
        Me.FichaTecnica_ListView.SmallImageList = imgList
        If Not imgListAnterior Is Nothing Then imgListAnterior.Dispose()

    End Sub

    ''' <summary>
    ''' Lists the Revit files with one icon each. Label_BIM becomes visible whenever Ruta_Revit is
    ''' not Nothing, even when it holds no entries.
    ''' </summary>
    Private Sub Actualizar_BIM()
        Me.BIM_ListView.Items.Clear()

        Dim imgList As New ImageList

        Me.Label_BIM.Visible = False

        With Plantilla_Retorno
            If Not .Ruta_Revit Is Nothing Then
                For doc = 0 To .Ruta_Revit.Count - 1
                    BIM_ListView.Items.Add(.Ruta_Revit(doc), ExtraeNombreAF(.Ruta_Revit(doc)), doc)
                    imgList.Images.Add(MiImpulsion.IconoFicha(Ruta_Data + .Ruta_Revit(doc).ToString))
                Next
                Me.Label_BIM.Visible = True
            End If
        End With

        Dim imgListAnterior As ImageList = Me.BIM_ListView.SmallImageList
        Me.BIM_ListView.SmallImageList = imgList
        If Not imgListAnterior Is Nothing Then imgListAnterior.Dispose()

    End Sub

    Private Sub Actualizar_CaudalImpulsion()
        If Local_En_Curso.Impulsion_Activa Then

            Me.CaudalImpulsion_Label.Visible = True
            ' Example: Q_Total 1200 gives "(<text>=1200 m3/h)".
            Me.CaudalImpulsion_Label.Text = "(" & Impulsion_Texto(ValorIdioma) & "=" & Local_En_Curso.Q_Total & " m3/h)"

        Else

            Me.CaudalImpulsion_Label.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' The height is always stored. Sound and results are recalculated only when Desactivar_Calculo
    ''' is False.
    ''' </summary>
    Private Sub Altura_NumericUpDown_ValueChanged(sender As Object, e As EventArgs) Handles Altura_NumericUpDown.ValueChanged
        Parametros_Retorno.Altura_Retorno = CSng(Altura_NumericUpDown.Value)
        If Not Desactivar_Calculo Then
            Calcular_Lw()
            Rellenar_resultados(False)
        End If
    End Sub

    ''' <summary>
    ''' Fills the nominal-length combo from one of two sources. The first is a stepped range, used
    ''' when the list text is empty and the step is non-zero; in VB a Nothing string also compares
    ''' equal to "". Otherwise the "/"-separated list text is parsed. If the list is Nothing and the
    ''' step is 0, the combo keeps its items. Actualizar_Altura runs in every case.
    ''' </summary>
    Private Sub Actualizar_Longitud_Altura()

        With Plantilla_Retorno

            Me.Longitud_Label.Text = .Longitud_Texto_Retorno(ValorIdioma)

            If .Longitud_Unidad_Retorno <> "" Then Me.UnidadLongitud_Label.Text = .Longitud_Unidad_Retorno.ToString

            If .Longitud_Lista_Retorno = "" And .Longitud_Paso_Retorno <> 0 Then
                ' Example: min 600, max 1200, step 200 gives 3 steps, so indexes 0..3 hold 600,
                ' 800, 1000, 1200. CInt rounds a ratio that is not a whole number.
                Dim NumPasos_Longitudes As Integer = CInt((.Longitud_Max_Retorno - .Longitud_Min_Retorno) / .Longitud_Paso_Retorno)
                Dim Vector_Longitudes(0 To NumPasos_Longitudes) As Single
                For i = 0 To NumPasos_Longitudes
                    Vector_Longitudes(i) = .Longitud_Min_Retorno + i * .Longitud_Paso_Retorno
                Next

                ' The flag is raised right before the DataSource is assigned, because that
                ' assignment changes the combo's selection.
                Ignorar_Cambios_L_H = True
                Longitud_Nominal_ComboBox.DataSource = Vector_Longitudes.ToList

            Else

                If Not .Longitud_Lista_Retorno Is Nothing Then

                    Dim Tamano_lista = .Longitud_Lista_Retorno.Length
                    Dim Elemento As String = ""
                    Dim ConcatenarElemento As String = ""
                    Dim Tamano_longitudes = 0

                    ' The first pass counts the slashes to size the array; "600/800/1000" has two
                    ' slashes, so the array holds three values.
                    For i = 0 To Tamano_lista - 1
                        Elemento = .Longitud_Lista_Retorno(i)
                        If Elemento = "/" Then Tamano_longitudes += 1
                    Next

                    Dim Vector_Longitudes(0 To Tamano_longitudes) As Single
                    Tamano_longitudes = 0

                    ' Characters are gathered until each "/", then the gathered text is converted
                    ' with Simple and stored.
                    For i = 0 To Tamano_lista - 1

                        Elemento = .Longitud_Lista_Retorno(i)

                        If Elemento <> "/" Then
                            ConcatenarElemento += Elemento
                        Else
                            Vector_Longitudes(Tamano_longitudes) = Simple(ConcatenarElemento, False)
                            ConcatenarElemento = ""
                            Tamano_longitudes += 1
                        End If

                    Next i

                    ' The text after the last slash has no closing "/", so it is stored after the
                    ' loop.
                    Vector_Longitudes(Tamano_longitudes) = Simple(ConcatenarElemento, False)
                    Ignorar_Cambios_L_H = True
                    Longitud_Nominal_ComboBox.DataSource = Vector_Longitudes.ToList
                End If
            End If

            Actualizar_Altura()

        End With

    End Sub
End Class
