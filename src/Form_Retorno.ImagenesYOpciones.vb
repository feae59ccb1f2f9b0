' Loads the photos, plans and videos of Plantilla_Retorno into a thumbnail strip. A parallel path
' list, ListaRutas, lets the hover and click handlers turn a thumbnail's name back into a file to
' show or play. ActualizarReferencia_Retorno builds the readable specification and the compact
' reference code from the template and the chosen damper, plenum and filter, picking reference
' columns by the brand in My.Settings.Marca. Each of the three combo boxes opens with the full
' "reference : description" list, collapses to the chosen reference, and then reruns Calcular_dP,
' Calcular_Lw and Rellenar_resultados. The remaining handlers confirm and clear chosen articles,
' open the diffuser selector, and open data sheets or BIM files found under Ruta_Data.
Imports Microsoft.WindowsAPICodePack.Shell
Imports System.Windows.Forms

Partial Public Class Form_Retorno
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds the strip in three passes, photos then plans then videos, keeping ListaRutas and
    ''' the panel's Controls in lockstep so that entry N of ListaRutas is the path behind the
    ''' control named "F"N or "V"N. It then shows the first entry in Imagen_PictureBox and refreshes
    ''' the data-sheet and BIM lists.
    ''' </summary>
    Public Sub Pintar_Imagen()

        '---------------------------------------------------------
        'VACIAR LA LISTA DE MINIATURAS:
        ListaRutas.Clear()
        ' Both collections are emptied together, because the naming and the path lookups below
        ' depend on both starting from zero.
        Thumbnails_FlowLayoutPanel.Controls.Clear()

        Dim MiMiniatura As PictureBox

        With Plantilla_Retorno

            '---------------------------------------------------------
            'LEER LAS IMÁGENES:
            For C = 0 To .Ruta_Foto_Retorno.Count - 1

                ' Each thumbnail is a 45x45 bordered PictureBox; Zoom keeps the picture's aspect
                ' ratio inside that square.
                MiMiniatura = New PictureBox
                MiMiniatura.SizeMode = PictureBoxSizeMode.Zoom
                MiMiniatura.Dock = DockStyle.Bottom
                MiMiniatura.Height = 45
                MiMiniatura.Width = 45
                MiMiniatura.BorderStyle = BorderStyle.FixedSingle

                'Le damos un nombre a cada uno de los thumbnails para luego poder identificarlo:
                MiMiniatura.Name = "F" & Thumbnails_FlowLayoutPanel.Controls.Count

                ' Photos only get hover handling; clicking a photo thumbnail does nothing.
                AddHandler MiMiniatura.MouseEnter, AddressOf PB_MouseEnter

                'Agregamos la ruta a la lista:
                ListaRutas.Add(Ruta_Data & .Ruta_Foto_Retorno(C))

                'Cargamos miniatura:
                Using Mishell As ShellFile = ShellFile.FromFilePath(ListaRutas(C))

                    ' The ShellFile is disposed by the Using block as soon as its large thumbnail
                    ' bitmap has been assigned.
                    MiMiniatura.Image = Mishell.Thumbnail.LargeBitmap

                End Using

                ' The control is added after its path, so during the next pass Controls.Count
                ' equals the next ListaRutas index. Example: the third photo is named "F2" and its
                ' path is ListaRutas(2), which is also what ListaRutas(C) reads here.
                Thumbnails_FlowLayoutPanel.Controls.Add(MiMiniatura)

            Next
            '---------------------------------------------------------

            '---------------------------------------------------------
            'LEEMOS LAS PLANTAS:
            If .Ruta_Plano_Retorno IsNot Nothing Then

                ' Plans continue the numbering after the photos and also use the "F" prefix, so
                ' hovering treats them as stills. With three photos, the first plan is named "F3"
                ' and its path is ListaRutas(3). The path is read back through Controls.Count
                ' because C restarts at zero in this loop.
                For C = 0 To .Ruta_Plano_Retorno.Count - 1

                    MiMiniatura = New PictureBox
                    MiMiniatura.SizeMode = PictureBoxSizeMode.Zoom
                    MiMiniatura.Dock = DockStyle.Bottom
                    MiMiniatura.Height = 45
                    MiMiniatura.Width = 45
                    MiMiniatura.BorderStyle = BorderStyle.FixedSingle

                    'Le damos un nombre a cada uno de los thumbnails para luego poder identificarlo:
                    MiMiniatura.Name = "F" & Thumbnails_FlowLayoutPanel.Controls.Count

                    AddHandler MiMiniatura.MouseEnter, AddressOf PB_MouseEnter

                    'Agregamos la ruta a la lista:
                    ListaRutas.Add(Ruta_Data & .Ruta_Plano_Retorno(C))

                    'Cargamos miniatura:
                    Using Mishell As ShellFile = ShellFile.FromFilePath(ListaRutas(Thumbnails_FlowLayoutPanel.Controls.Count))

                        MiMiniatura.Image = Mishell.Thumbnail.LargeBitmap

                    End Using

                    Thumbnails_FlowLayoutPanel.Controls.Add(MiMiniatura)

                Next

            End If
            '---------------------------------------------------------

            '---------------------------------------------------------
            'LEEMOS LOS VIDEOS: 
            If .Ruta_Video_Retorno IsNot Nothing Then

                '---------------------------------------------------------
                'LEER LOS VIDEOS:
                For C = 0 To .Ruta_Video_Retorno.Count - 1

                    ' Videos use StretchImage instead of Zoom and take the "V" prefix, which makes
                    ' PB_MouseEnter play them instead of loading a still.
                    MiMiniatura = New PictureBox
                    MiMiniatura.SizeMode = PictureBoxSizeMode.StretchImage
                    MiMiniatura.Dock = DockStyle.Bottom
                    MiMiniatura.Height = 45
                    MiMiniatura.Width = 45
                    MiMiniatura.BorderStyle = BorderStyle.FixedSingle

                    'Le damos un nombre a cada uno de los thumbnails para luego poder identificarlo:
                    MiMiniatura.Name = "V" & Thumbnails_FlowLayoutPanel.Controls.Count

                    AddHandler MiMiniatura.MouseEnter, AddressOf PB_MouseEnter
                    ' Only video thumbnails subscribe to MouseClick; PB_Click uses it to pause and
                    ' resume playback.
                    AddHandler MiMiniatura.MouseClick, AddressOf PB_Click

                    'Agregamos la ruta a la lista:
                    ListaRutas.Add(Ruta_Data & Plantilla_Retorno.Ruta_Video_Retorno(C))

                    'Cargamos miniatura:
                    Using Mishell As ShellFile = ShellFile.FromFilePath(ListaRutas(Thumbnails_FlowLayoutPanel.Controls.Count))

                        MiMiniatura.Image = Mishell.Thumbnail.LargeBitmap

                    End Using

                    Thumbnails_FlowLayoutPanel.Controls.Add(MiMiniatura)

                Next

            End If
            '---------------------------------------------------------

            'MOSTRAR EL PRINCIPIO:
            '---------------------------------------------------------
            Imagen_PictureBox.Image = Global.System.Drawing.Image.FromFile(ListaRutas(0).Replace("\", IO.Path.DirectorySeparatorChar))

            ' The still shown just above is ListaRutas(0), so at least one photo, plan or video is
            ' expected. The backslash replacement turns the stored separators into the platform's
            ' own before Image.FromFile.
            Actualizar_Fichas_Tecnicas()
            Actualizar_BIM()

        End With

    End Sub

    ''' <summary>
    ''' Recovers the ListaRutas index by dropping the first letter of the thumbnail name: "F3" gives
    ''' 3 and "V12" gives 12. Videos go to ReproducirVideo and are marked as playing. Stills first
    ''' send the MCI command "close myWAV" so that playback under that alias stops before the image
    ''' is loaded.
    ''' </summary>
    Private Sub PB_MouseEnter(sender As Object, e As EventArgs)
        Dim Indice As Integer = 0
        Dim Num As String = ""

        For I = 1 To CType(sender, PictureBox).Name.Length - 1
            Num += CType(sender, PictureBox).Name(I)
        Next
        ' The digits come from Controls.Count in Pintar_Imagen, so every name carries at least one
        ' digit after its prefix.
        Indice = CInt(Num)

        If CType(sender, PictureBox).Name(0) = "V" Then
            ' The enlarge button applies to stills only, so it is hidden while a video is under
            ' the pointer.
            Ampliar_Foto_button.Visible = False
            ReproducirVideo(ListaRutas(Indice))
            ' Reset so that the next click on this video sends pause, not resume.
            VideoEnPausa = False
        Else
            Ampliar_Foto_button.Visible = True
            Dim CommandS As String = "close myWAV"
            Dim ReturnS As String = Nothing
            ' mciSendString is the Windows MCI command-string call; no return buffer is requested,
            ' since the reply is not used.
            mciSendString(CommandS, ReturnS, 0, 0)
            Imagen_PictureBox.Image = Global.System.Drawing.Image.FromFile(ListaRutas(Indice).Replace("\", IO.Path.DirectorySeparatorChar))
        End If

    End Sub

    ''' <summary>
    ''' Toggles the video started by PB_MouseEnter between pause and resume through the MCI alias
    ''' myWAV, with VideoEnPausa recording which command was sent last. The "V" test matches the
    ''' wiring in Pintar_Imagen, where only video thumbnails get this handler.
    ''' </summary>
    Private Sub PB_Click(sender As Object, e As EventArgs)

        If CType(sender, PictureBox).Name(0) = "V" Then

            If VideoEnPausa Then
                VideoEnPausa = False
                Dim CommandS As String = "resume myWAV"
                Dim ReturnS As String = Nothing
                mciSendString(CommandS, ReturnS, 0, 0)
            Else
                VideoEnPausa = True
                Dim CommandS As String = "pause myWAV"
                Dim ReturnS As String = Nothing
                mciSendString(CommandS, ReturnS, 0, 0)
            End If


        End If

    End Sub

    Private Sub Ampliar_Foto_button_Click(sender As System.Object, e As System.EventArgs) Handles Ampliar_Foto_button.Click
        ' Ampliar_Dibujo receives the key "Retorno-Foto"; what it displays is decided there.
        Ampliar_Dibujo("Retorno-Foto")
    End Sub

#Region "Calculos"

    ''' <summary>
    ''' Stores the flow typed into the box in Local_En_Curso.Q_Total_Retorno whenever Simple returns
    ''' a non-empty string. It then recalculates the form unless Desactivar_Calculo is set. An empty
    ''' result from Simple leaves the stored flow unchanged.
    ''' </summary>
    Private Sub Q_Retorno_TextBox_TextChanged(sender As System.Object, e As System.EventArgs) Handles Q_Retorno_TextBox.TextChanged

        If Simple(Q_Retorno_TextBox.Text, False) <> "" Then
            ' CSng converts using the current culture's number format.
            Local_En_Curso.Q_Total_Retorno = CSng(Simple(Q_Retorno_TextBox.Text, False))
            If Not Desactivar_Calculo Then
                ' Only a flow the user types ends the default; the form's own write does not.
                Local_En_Curso.CaudalRetorno_Defecto = False
                Calcular_Formulario(False)
            End If
        End If


    End Sub

#End Region

    ''' <summary>
    ''' Refuses the choice when the impulsion is active and Plantilla_Impulsion.Impulsion_Retorno is
    ''' set. If a return is already active with defined articles, the user must accept losing them,
    ''' and answering No leaves everything as it was. Only after these checks is the selector built,
    ''' loaded with its nodes and shown.
    ''' </summary>
    Private Sub SeleccionarDifusor_Button_Click(sender As System.Object, e As System.EventArgs) Handles SeleccionarDifusor_Button.Click

        If Local_En_Curso.Impulsion_Activa Then
            If Plantilla_Impulsion.Impulsion_Retorno Then
                'EN EL CASO DE QUE LA IMPULSIÓN TAMBIÉN INUSTA AIRE DEL MISMO RETORNO NO SE PUEDE UTILIZAR DIFUSORES DE RETORNO PARA LA IMPULSIÓN Y VICEVERSA:
                MsgBox(Texto_Error_Impulsion_Retorno(ValorIdioma))
                Exit Sub
            End If
        End If

        '---------------------------------------------------------
        'SI YA EXISTIA UN DIFUSOR ANTERIOR:
        If Local_En_Curso.Retorno_Activo Then
            '---------------------------------------------------------
            'AVISO AL USUARIO: 
            If Parametros_Retorno.Articulo_Daldera_Definido Then
                If MsgBox(Texto_EliminarArticulos(ValorIdioma), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    '---------------------------------------------------------
                    Parametros_Retorno.Articulo_Daldera_Definido = False

                    Parametros_Retorno.ListaArticulos.Clear()
                    Actualizar_DefinicionProducto()
                    '---------------------------------------------------------
                Else
                    Exit Sub
                End If
            End If
            '---------------------------------------------------------
        End If
        '---------------------------------------------------------

        'ABRIMOS EL FORMULARIO PARA QUE SELECCIONÉN EL DIFUSOR:
        MiSeleccion_Retorno = New Seleccionar_Difusor_Retorno
        MiSeleccion_Retorno.Cargar_Nodos_Retorno()
        MiSeleccion_Retorno.Show()

        ' Show does not block, so the main form is disabled to keep the user inside the selector
        ' while it is open.
        Principal.Enabled = False
    End Sub

    ''' <summary>
    ''' Builds two strings when the return is active: the specification (model, Texto_Con parts,
    ''' dimension, brand) and the compact reference. Each optional part adds a code piece to the
    ''' reference and a description piece to the specification, and a reference of "-" means that
    ''' part adds no code. When Retorno_Activo is False nothing is touched, so the labels keep their
    ''' last text.
    ''' </summary>
    Public Sub ActualizarReferencia_Retorno()
        Dim Abreviatura_Daldera As String
        Dim Abreviatura_Defecto As String

        If Local_En_Curso.Retorno_Activo Then

            With Plantilla_Retorno

                '---------------------------------------------------------
                'CALCULAMOS LA REFERENCIA DE LA COMPUERTA (SI HAY): 
                Dim Str_Compuerta_Text As String = ""
                Dim Str_Compuerta_Num As String = ""
                ' Damper: "+" and its reference go into the code, and Texto_Con and its
                ' description go into the specification, both only when the chosen reference
                ' column is not "-".
                If Parametros_Retorno.Compuerta_Seleccionada IsNot Nothing Then

                    ' Airflow and CaltaLio use the plain references. Any other brand uses the
                    ' Daldera references.
                    If My.Settings.Marca = "Airflow" Or My.Settings.Marca = "CaltaLio" Then

                        If Parametros_Retorno.Compuerta_Seleccionada.Referencia_Compuerta <> "-" Then
                            Str_Compuerta_Text = "+" & Parametros_Retorno.Compuerta_Seleccionada.Referencia_Compuerta
                            Str_Compuerta_Num = " " & Texto_Con(ValorIdioma) & " " & Parametros_Retorno.Compuerta_Seleccionada.Descripcion_Compuerta(ValorIdioma)
                        End If

                    Else

                        If Parametros_Retorno.Compuerta_Seleccionada.Referencia_Compuerta_Daldera <> "-" Then
                            Str_Compuerta_Text = "+" & Parametros_Retorno.Compuerta_Seleccionada.Referencia_Compuerta_Daldera
                            Str_Compuerta_Num = " " & Texto_Con(ValorIdioma) & " " & Parametros_Retorno.Compuerta_Seleccionada.Descripcion_Compuerta(ValorIdioma)
                        End If

                    End If

                End If
                '---------------------------------------------------------

                '---------------------------------------------------------
                'CALCULAMOS LA REFERENCIA DEL PLENUM (SI LO HAY)
                Dim Str_Plenum_Text As String = ""
                Dim Str_Plenum_Num As String = ""
                If Parametros_Retorno.Plenum_Seleccionado IsNot Nothing Then

                    ' Same rule as the damper, using the plenum's own columns.
                    If My.Settings.Marca = "Airflow" Or My.Settings.Marca = "CaltaLio" Then

                        If Parametros_Retorno.Plenum_Seleccionado.Referencia_Plenum <> "-" Then
                            Str_Plenum_Text = "+" & Parametros_Retorno.Plenum_Seleccionado.Referencia_Plenum
                            Str_Plenum_Num = " " & Texto_Con(ValorIdioma) & " " & Parametros_Retorno.Plenum_Seleccionado.Descripcion_Plenum(ValorIdioma)
                        End If

                    Else

                        If Parametros_Retorno.Plenum_Seleccionado.Referencia_Plenum_Daldera <> "-" Then
                            Str_Plenum_Text = "+" & Parametros_Retorno.Plenum_Seleccionado.Referencia_Plenum_Daldera
                            Str_Plenum_Num = " " & Texto_Con(ValorIdioma) & " " & Parametros_Retorno.Plenum_Seleccionado.Descripcion_Plenum(ValorIdioma)
                        End If

                    End If

                End If
                '---------------------------------------------------------

                '---------------------------------------------------------
                'ABREVIACION DEL FILTRO (SEGUN LA MARCA EN CURSO):
                Dim Str_Filtro_Text As String = ""
                Dim Str_Filtro_Num As String = ""
                ' The filter counts only when Filtro_Definido is set. Its code uses a "-" prefix
                ' and always the Referencia_Filtro column, whatever the brand. Its description is
                ' added even when that reference is "-".
                If Parametros_Retorno.Filtro_Seleccionado IsNot Nothing Then
                    If Parametros_Retorno.Filtro_Seleccionado.Filtro_Definido Then

                        If Parametros_Retorno.Filtro_Seleccionado.Referencia_Filtro <> "-" Then
                            Str_Filtro_Text = "-" & Parametros_Retorno.Filtro_Seleccionado.Referencia_Filtro
                        End If
                        Str_Filtro_Num = " " & Texto_Con(ValorIdioma) & " " & Parametros_Retorno.Filtro_Seleccionado.Descripcion_Filtro(ValorIdioma)

                    End If
                End If
                '---------------------------------------------------------

                '---------------------------------------------------------
                Dim Str_Tamaño_Retorno As String = ""
                Dim Str_Tamaño_Dim As String = ""
                Dim Str_Unidad_Longitud As String = ""

                ' Only an inch unit ("''") is repeated in the compact size; other units appear
                ' solely in the specification. Example: 600 by 300 in mm gives " 600 x 300" for
                ' the reference and TextoDimension followed by "600mmx300mm" for the
                ' specification, while 24 by 12 in inches gives " 24'' x 12''".
                If Plantilla_Retorno.Longitud_Unidad_Retorno = "''" Then Str_Unidad_Longitud = "''"

                Dim Str_Unidad_Altura As String = ""

                If Plantilla_Retorno.Altura_Unidad_Retorno = "''" Then Str_Unidad_Altura = "''"

                ' With the height disabled only the nominal length is written, for example " 600"
                ' in the reference.
                If Plantilla_Retorno.Altura_Desactivada_Retorno Then

                    Str_Tamaño_Retorno = " " & TextoDimension(ValorIdioma) & " " & Parametros_Retorno.Longitud_Nominal_Retorno & Plantilla_Retorno.Longitud_Unidad_Retorno

                    Str_Tamaño_Dim = " " & Parametros_Retorno.Longitud_Nominal_Retorno & Str_Unidad_Longitud

                Else

                    Str_Tamaño_Retorno = " " & TextoDimension(ValorIdioma) & " " & Parametros_Retorno.Longitud_Nominal_Retorno & Plantilla_Retorno.Longitud_Unidad_Retorno & "x" & Parametros_Retorno.Altura_Nominal_Retorno & Plantilla_Retorno.Altura_Unidad_Retorno

                    Str_Tamaño_Dim = " " & Parametros_Retorno.Longitud_Nominal_Retorno & Str_Unidad_Longitud & " x " & Parametros_Retorno.Altura_Nominal_Retorno & Str_Unidad_Altura

                End If
                '---------------------------------------------------------

                '---------------------------------------------------------
                Dim Str_Marca = " " & TextoMarca(ValorIdioma) & " " & My.Settings.Marca

                ' Specification order is model, damper, plenum, filter, size and brand; each
                ' optional piece already carries its own leading space, and absent pieces are
                ' empty.
                Local_En_Curso.EspecificacionRetorno = Plantilla_Retorno.Modelo_Retorno(ValorIdioma) & Str_Compuerta_Num & Str_Plenum_Num & Str_Filtro_Num & Str_Tamaño_Retorno & Str_Marca
                Especificacion_Label.Text = Local_En_Curso.EspecificacionRetorno
                '---------------------------------------------------------

                '---------------------------------------------------------

                Abreviatura_Daldera = .Referencia_retorno_Daldera
                ' Starts from the Daldera reference and switches to the plain one for Airflow and
                ' CaltaLio, the same brand rule used for the damper and plenum above.
                If My.Settings.Marca = "Airflow" Or My.Settings.Marca = "CaltaLio" Then
                    Abreviatura_Daldera = .Referencia_retorno
                End If

                ' Example: template reference R, damper C, plenum P, filter F and size 600 by 300
                ' give "R+C+P-F 600 x 300".
                Local_En_Curso.ReferenciaCompletaRetorno = Abreviatura_Daldera & Str_Compuerta_Text & Str_Plenum_Text & Str_Filtro_Text & Str_Tamaño_Dim

                Referencia_Label.Text = Local_En_Curso.ReferenciaCompletaRetorno

                ' The same reference is shown in both Referencia_Label and REF2.
                REF2.Text = Local_En_Curso.ReferenciaCompletaRetorno
                '---------------------------------------------------------

            End With

        End If

    End Sub

    ''' <summary>
    ''' After OK, clears the articles, marks the return inactive and refreshes with
    ''' Actualizar_Formulario(False). Cancel, or a return that is already inactive, changes nothing.
    ''' </summary>
    Private Sub Cancelar_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancelar_Button.Click

        If Local_En_Curso.Retorno_Activo Then
            If MsgBox(Aviso_Eliminar(ValorIdioma), MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then

                Parametros_Retorno.Articulo_Daldera_Definido = False

                Parametros_Retorno.ListaArticulos.Clear()
                Local_En_Curso.Retorno_Activo = False
                Actualizar_Formulario(False)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the selected data sheet with the program the system associates with it, choosing the
    ''' path list by brand: Airflow uses Ruta_Fichas_Producto, CaltaLio uses Ruta_Fichas_Producto_FG
    ''' and Daldera uses Ruta_Fichas_Producto_Daldera. The row index is used directly as the list
    ''' index, so the rows must follow that list's order.
    ''' </summary>
    Private Sub FichaTecnica_ListView_DoubleClick(sender As System.Object, e As System.EventArgs) Handles FichaTecnica_ListView.DoubleClick
        Dim Ruta As String

        If FichaTecnica_ListView.SelectedItems.Count = 1 Then
            Select Case My.Settings.Marca
                Case "Airflow"
                    Ruta = Module_Calculo.Ruta_Data & Plantilla_Retorno.Ruta_Fichas_Producto(FichaTecnica_ListView.SelectedIndices(0)).ToString
                Case "CaltaLio"
                    Ruta = Module_Calculo.Ruta_Data & Plantilla_Retorno.Ruta_Fichas_Producto_FG(FichaTecnica_ListView.SelectedIndices(0)).ToString
                Case "Daldera"
                    Ruta = Module_Calculo.Ruta_Data & Plantilla_Retorno.Ruta_Fichas_Producto_Daldera(FichaTecnica_ListView.SelectedIndices(0)).ToString
            End Select
            Process.Start(Ruta)
        End If
    End Sub

    ''' <summary>
    ''' Same approach for BIM files, taken from Ruta_Revit with no brand distinction.
    ''' </summary>
    Private Sub BIM_ListView_DoubleClick(sender As System.Object, e As System.EventArgs) Handles BIM_ListView.DoubleClick
        Dim Ruta As String = ""

        If BIM_ListView.SelectedItems.Count = 1 Then

            Ruta = Module_Calculo.Ruta_Data & Plantilla_Retorno.Ruta_Revit(BIM_ListView.SelectedIndices(0)).ToString
            Process.Start(Ruta)

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the full list on every opening, one "reference : description" per damper in
    ''' Lista_Compuerta order, and preselects the entry whose Id_Compuerta matches the current
    ''' choice, or index 0 if none does. Here only the brand Daldera takes the Daldera column,
    ''' whereas ActualizarReferencia_Retorno uses it for every brand except Airflow and CaltaLio.
    ''' Compuerta_Seleccionada must not be Nothing.
    ''' </summary>
    Private Sub Compuerta_ComboBox_DropDown(sender As Object, e As System.EventArgs) Handles Compuerta_ComboBox.DropDown
        '-----------------------------------------
        'COMPUERTA
        '-----------------------------------------
        Dim MiListaCB As New List(Of String)
        Dim MyIndexMiembro As Integer = 0

        For I = 0 To Plantilla_Retorno.Lista_Compuerta.Count - 1

            ' IIf evaluates both reference properties for every item before choosing one.
            MiListaCB.Add(IIf(My.Settings.Marca = "Daldera", Plantilla_Retorno.Lista_Compuerta(I).Referencia_Compuerta_Daldera, Plantilla_Retorno.Lista_Compuerta(I).Referencia_Compuerta) & " : " & Plantilla_Retorno.Lista_Compuerta(I).Descripcion_Compuerta(ValorIdioma))

            If Plantilla_Retorno.Lista_Compuerta(I).Id_Compuerta = Parametros_Retorno.Compuerta_Seleccionada.Id_Compuerta Then
                MyIndexMiembro = I
            End If
        Next

        Compuerta_ComboBox.DataSource = MiListaCB
        Compuerta_ComboBox.SelectedIndex = MyIndexMiembro

    End Sub

    ''' <summary>
    ''' Stores the damper at the chosen index and collapses the box to its reference. Only then are
    ''' Calcular_dP, Calcular_Lw and Rellenar_resultados run, with the new choice already in place.
    ''' </summary>
    Private Sub Compuerta_ComboBox_DropDownClosed(sender As Object, e As System.EventArgs) Handles Compuerta_ComboBox.DropDownClosed

        Parametros_Retorno.Compuerta_Seleccionada = Plantilla_Retorno.Lista_Compuerta(Compuerta_ComboBox.SelectedIndex)

        Compuerta_ComboBox_RegistrarValor()

        Calcular_dP()
        Calcular_Lw()
        Rellenar_resultados(False)

    End Sub

    ''' <summary>
    ''' Replaces the data source with the single chosen reference, so the closed box shows the short
    ''' code without its description. Binding the one-item list makes that item the selected one,
    ''' and the next DropDown rebuilds the full list.
    ''' </summary>
    Private Sub Compuerta_ComboBox_RegistrarValor()
        Dim MiListaCB As New List(Of String)
        MiListaCB.Add(IIf(My.Settings.Marca = "Daldera", Parametros_Retorno.Compuerta_Seleccionada.Referencia_Compuerta_Daldera, Parametros_Retorno.Compuerta_Seleccionada.Referencia_Compuerta))
        Compuerta_ComboBox.DataSource = MiListaCB
    End Sub

    ''' <summary>
    ''' Same open-and-preselect pattern for the plenum, matched on Id_Plenum; Plenum_Seleccionado
    ''' must not be Nothing.
    ''' </summary>
    Private Sub Plenum_ComboBox_DropDown(sender As Object, e As System.EventArgs) Handles Plenum_ComboBox.DropDown
        Dim MiListaCB As New List(Of String)
        Dim MyIndexMiembro As Integer = 0

        For I = 0 To Plantilla_Retorno.Lista_Plenum.Count - 1
            MiListaCB.Add(IIf(My.Settings.Marca = "Daldera", Plantilla_Retorno.Lista_Plenum(I).Referencia_Plenum_Daldera, Plantilla_Retorno.Lista_Plenum(I).Referencia_Plenum) & " : " & Plantilla_Retorno.Lista_Plenum(I).Descripcion_Plenum(ValorIdioma))

            If Plantilla_Retorno.Lista_Plenum(I).Id_Plenum = Parametros_Retorno.Plenum_Seleccionado.Id_Plenum Then
                MyIndexMiembro = I
            End If

        Next

        Plenum_ComboBox.DataSource = MiListaCB
        Plenum_ComboBox.SelectedIndex = MyIndexMiembro

    End Sub

    ''' <summary>
    ''' Same order as for the damper: store the choice, collapse the box, then recalculate.
    ''' </summary>
    Private Sub Plenum_ComboBox_DropDownClosed(sender As Object, e As System.EventArgs) Handles Plenum_ComboBox.DropDownClosed

        Parametros_Retorno.Plenum_Seleccionado = Plantilla_Retorno.Lista_Plenum(Plenum_ComboBox.SelectedIndex)

        Plenum_ComboBox_RegistrarValor()

        Calcular_dP()
        Calcular_Lw()
        Rellenar_resultados(False)
    End Sub

    Private Sub Plenum_ComboBox_RegistrarValor()
        Dim MiListaCB As New List(Of String)
        MiListaCB.Add(IIf(My.Settings.Marca = "Daldera", Parametros_Retorno.Plenum_Seleccionado.Referencia_Plenum_Daldera, Parametros_Retorno.Plenum_Seleccionado.Referencia_Plenum))
        Plenum_ComboBox.DataSource = MiListaCB
    End Sub

#Region "Filtro"
    ''' <summary>
    ''' Same pattern for the filter. This list uses Referencia_Filtro_Daldera for Daldera, while the
    ''' reference built in ActualizarReferencia_Retorno always takes Referencia_Filtro.
    ''' </summary>
    Private Sub Filtro_ComboBox_DropDown(sender As Object, e As System.EventArgs) Handles Filtro_ComboBox.DropDown
        Dim MiListaCB As New List(Of String)
        Dim MyIndexMiembro As Integer = 0

        For I = 0 To Plantilla_Retorno.Lista_Filtro.Count - 1
            MiListaCB.Add(IIf(My.Settings.Marca = "Daldera", Plantilla_Retorno.Lista_Filtro(I).Referencia_Filtro_Daldera, Plantilla_Retorno.Lista_Filtro(I).Referencia_Filtro) & " : " & Plantilla_Retorno.Lista_Filtro(I).Descripcion_Filtro(ValorIdioma))

            If Plantilla_Retorno.Lista_Filtro(I).Id_Filtro = Parametros_Retorno.Filtro_Seleccionado.Id_Filtro Then
                MyIndexMiembro = I
            End If
        Next

        Filtro_ComboBox.DataSource = MiListaCB
        Filtro_ComboBox.SelectedIndex = MyIndexMiembro

    End Sub

    Private Sub Filtro_ComboBox_DropDownClosed(sender As Object, e As System.EventArgs) Handles Filtro_ComboBox.DropDownClosed

        ' Index maps to Lista_Filtro because the open list was built in that order. The list is
        ' then shrunk to the reference, as for the damper and the plenum.
        Parametros_Retorno.Filtro_Seleccionado = Plantilla_Retorno.Lista_Filtro(Filtro_ComboBox.SelectedIndex)
        filtro_ComboBox_RegistrarValor()

        Calcular_dP()
        Calcular_Lw()
        Rellenar_resultados(False)
    End Sub

    ''' <summary>
    ''' Same single-reference collapse as for the damper and plenum, using the brand rule of the
    ''' filter list.
    ''' </summary>
    Private Sub filtro_ComboBox_RegistrarValor()
        Dim MiListaCB As New List(Of String)
        MiListaCB.Add(IIf(My.Settings.Marca = "Daldera", Parametros_Retorno.Filtro_Seleccionado.Referencia_Filtro_Daldera, Parametros_Retorno.Filtro_Seleccionado.Referencia_Filtro))
        Filtro_ComboBox.DataSource = MiListaCB
    End Sub
#End Region

End Class
