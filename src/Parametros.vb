''' <summary>
''' Settings dialog that edits the saved application options and applies them when accepted: report
''' printing, noise and velocity units, language, brand, prices and comments. On load it disables
''' the main form Principal, opens the tab given by Parametro_Seleccionado, translates its own
''' captions and copies My.Settings into the controls. Ticking a language button retranslates only
''' this dialog through the shared ValorIdioma. Accept writes the controls back to My.Settings,
''' retranslates every open form, applies the brand and refreshes the Impulsion and Retorno views;
''' Cancel just closes. Either way FormClosed resets ValorIdioma from the saved setting and
''' re-enables Principal, so a previewed language is dropped on cancel.
''' </summary>
Public Class Parametros

    '**********************    CERRAR FORMULARIO   **********************
    Private Sub Parametros_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Undoes any language preview made by Cambio_Provisional_Idioma; after Accept it simply
        ' equals the value just saved.
        ValorIdioma = My.Settings.ValorIdiomaSetting
        ' Pairs with Principal.Enabled = False in Load, so the main form stays disabled only while
        ' this dialog is open.
        Principal.Enabled = True
    End Sub
    ''' <summary>
    ''' Each caption is looked up by indexing a text table with ValorIdioma (0 Spanish, 1 French, 2
    ''' English, 3 Dutch, as the radio buttons map it), so ValorIdioma must hold one of those values
    ''' before this runs.
    ''' </summary>
    Private Sub Cambiar_Idioma()
        ''*******************     BOTONES   *******************
        Me.Text = Parametros_Texto(ValorIdioma)

        ''*******************     PESTAÑA IMPRESIÓN DE INFORMES     *******************
        Impresion_TabPage.Text = Imprimir_Texto(ValorIdioma)
        Me.PasswordLabel.Text = Titulo_Password(ValorIdioma)
        Me.ActivarImpresion_Button.Text = Titulo_ActivarImpresion(ValorIdioma)
        Me.Label_Codigo_Titulo.Text = Titulo_Codigo_Texto(ValorIdioma)
        Me.Label_Activado.Text = Titulo_Aviso_Activar(ValorIdioma)
        Me.TipoInforme_GroupBox.Text = Titulo_tipoInforme(ValorIdioma)
        Me.InformeNormal_RadioButon.Text = Titulo_InformeNomral(ValorIdioma)
        Me.InformeAmpliado_RadioButton.Text = Titulo_InformeAmpliado(ValorIdioma)
        Me.GroupBox_Proyecto.Text = Titulo_GrupoProyecto(ValorIdioma)
        Me.CheckBox_Proyecto.Text = Titulo_ImprimirProyecto(ValorIdioma)
        Me.CheckBox_Listado.Text = Titulo_ImprimirListado(ValorIdioma)

        ''*******************     PESTAÑA SELECCIÓN DE IDIOMA     *******************
        Idioma_TabPage.Text = Idioma_Texto(ValorIdioma)

        ''*******************     PESTAÑA UNIDADES DE NIVEL DE RUIDO     *******************
        Unidades_TabPage.Text = Titulo_Unidad(ValorIdioma)
        Me.GroupBox_Velocidad.Text = Titulo_Velocidad(ValorIdioma)
        Me.RadioButton_Vmax.Text = Titulo_Vmax(ValorIdioma)
        Me.RadioButton_Vres.Text = Titulo_Vres(ValorIdioma)
        Me.Unidad_GroupBox.Text = Titulo_UnidadSonora(ValorIdioma)
        Me.Nivel_presion_GroupBox.Text = Titulo_Nivel_presion(ValorIdioma)
        Me.Presion_RadioButton.Text = Titulo_presion_sonora(ValorIdioma)
        Me.Potencia_RadioButton.Text = Titulo_potencia_sonora(ValorIdioma)
        Me.Marca_Label.Text = Texto_Marca(ValorIdioma)

    End Sub
    '*********************		VALOR DE INICIO DE FORMULARIO	*********************
    Private Sub Parametros_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Principal.Enabled = False

        'Selecciona la pestaña de Impresion como inicio
        Impresion_TabPage.Parent = TabControl


        ' Parametro_Seleccionado is set elsewhere before the dialog opens and must be a valid tab
        ' index.
        TabControl.SelectedIndex = Parametro_Seleccionado
        Panel_Marca.Visible = My.Settings.Multimarca
        Cambiar_Idioma()

        With My.Settings

            '*******************     PESTAÑA IMPRESIÓN DE INFORMES     *******************
            If .Programa_Protegido Then
                ' The code is generated once and stored, so later openings show the same code;
                ' Crear_Codigo also stores the key that ActivarImpresion_Button_Click checks.
                If Not .Codigo_Seguridad_Creado Then Crear_Codigo()
                Label_Codigo.Text = .Codigo_Seguridad
            End If
            Clave_Panel.Visible = .Programa_Protegido
            ' Each saved boolean drives a pair of radio buttons, one set to the value and the
            ' other to its negation, so exactly one of each pair ends up checked.
            InformeAmpliado_RadioButton.Checked = My.Settings.Informe_Impulsion_Ampliado
            InformeNormal_RadioButon.Checked = Not My.Settings.Informe_Impulsion_Ampliado
            CheckBox_Proyecto.Checked = My.Settings.Imprimir_Proyecto
            CheckBox_Listado.Checked = My.Settings.Imprimir_Listado


            '*******************     PESTAÑA SELECCIÓN DE UNIDADES     *******************
            NR_RadioButton.Checked = .Print_Proyecto_NR
            dBA_RadioButton.Checked = Not .Print_Proyecto_NR
            Presion_RadioButton.Checked = .Print_Proyecto_Lp
            Potencia_RadioButton.Checked = Not .Print_Proyecto_Lp
            RadioButton_Vmax.Checked = .Vmax_Activado
            RadioButton_Vres.Checked = Not .Vmax_Activado

            '*******************     PESTAÑA SELECCIÓN DE IDIOMA     *******************
            Select Case .ValorIdiomaSetting
                ' A saved value outside 0 to 3 leaves every language button unchecked.
                Case 0
                    ' For the Spanish, English and Dutch buttons this raises their CheckedChanged
                    ' handler, which retranslates the dialog with the same saved language.
                    Espanol_RadioButton.Checked = True
                Case 1
                    Francais_RadioButton.Checked = True
                Case 2
                    English_RadioButton.Checked = True
                Case 3
                    NederlandseRadioButton.Checked = True

            End Select

            '*******************     SELECCIÓN DE MARCA     *******************
            Select Case .Marca
                ' The same three brand names and their order are mapped back in the Accept
                ' handler, so both lists must change together; an unlisted brand leaves the combo
                ' selection as it was.
                Case "Airflow"
                    Me.Marca_ComboBox.SelectedIndex = 0
                Case "Daldera"
                    Me.Marca_ComboBox.SelectedIndex = 1
                Case "CaltaLio"
                    Me.Marca_ComboBox.SelectedIndex = 2
            End Select

            '*******************     PRECIOS SIG     *******************
            Me.PreciosSIG_GroupBox.Visible = (.Marca <> "Airflow")
            Me.VerPrecios_CheckBox.Checked = .PreciosSIG
            Me.ComentariosFicom_CheckBox.Checked = .Comentarios_Ficom
        End With

    End Sub

    '*******************     BOTON ACEPTAR VALIDANDO LAS SELECCIONES ***************
    Private Sub ValidarSelecciónToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aceptar_Button.Click

        With My.Settings


            .Print_Proyecto_NR = NR_RadioButton.Checked
            .Print_Proyecto_Lp = Presion_RadioButton.Checked
            ' The extended report is saved only when the brand is not "SIG". The brand tested here
            ' is the previously saved one, since Marca is reassigned from the combo further down.
            .Informe_Impulsion_Ampliado = InformeAmpliado_RadioButton.Checked And .Marca <> "SIG"
            .Vmax_Activado = RadioButton_Vmax.Checked
            .Imprimir_Proyecto = CheckBox_Proyecto.Checked
            .Imprimir_Listado = CheckBox_Listado.Checked

            ' If no language button is checked, the saved language stays unchanged.
            If Espanol_RadioButton.Checked Then .ValorIdiomaSetting = 0
            If Francais_RadioButton.Checked Then .ValorIdiomaSetting = 1
            If English_RadioButton.Checked Then .ValorIdiomaSetting = 2
            If NederlandseRadioButton.Checked Then .ValorIdiomaSetting = 3
            ' ValorIdioma must be updated before Cambiar_Idioma_Todo so all open forms translate
            ' to the new language.
            ValorIdioma = My.Settings.ValorIdiomaSetting
            'Cambiamos todos los formularios abiertos de idoma
            Principal.Cambiar_Idioma_Todo(ValorIdioma)

            ' A combo index outside 0 to 2, such as -1 when nothing is selected, keeps the saved
            ' brand.
            Select Case Marca_ComboBox.SelectedIndex
                Case 0
                    .Marca = "Airflow"
                Case 1
                    .Marca = "Daldera"
                Case 2
                    .Marca = "CaltaLio"
            End Select

            ' Runs after Marca is assigned, so the brand change acts on the new value.
            Call Cambiar_Marca()

            'Actualizamos las referencias en el caso de estar en la vista inicial de Impulsión o retorno
            If Local_En_Curso.Vista_En_Curso = 1 Then MiImpulsion.ActualizarReferencia_Impulsion()
            ' The repaint depends only on Impulsion being active, not on the current view, so new
            ' units and language also reach an image that is not on screen.
            If Local_En_Curso.Impulsion_Activa Then MiImpulsion.Pintar_Imagen()

            ' Same pattern for Retorno: view 2 reloads the form, then the image is repainted
            ' whenever Retorno is active.
            If Local_En_Curso.Vista_En_Curso = 2 Then MiRetorno.Actualizar_Formulario(False)
            If Local_En_Curso.Retorno_Activo Then MiRetorno.Pintar_Imagen()

        End With
        My.Settings.PreciosSIG = Me.VerPrecios_CheckBox.Checked
        My.Settings.Comentarios_Ficom = Me.ComentariosFicom_CheckBox.Checked
        ' Closing raises FormClosed, which reloads ValorIdioma and re-enables Principal.
        Me.Close()

    End Sub
    '**********************    BOTON CANCELAR  **********************

    Private Sub Cancelar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelar_Button.Click
        ' Nothing is saved; FormClosed discards any previewed language.
        Me.Close()
    End Sub

    '**********************************************************************************
    '******************	CAMBIO DE IDIOMA DE TODA LA APLICACION   ********************
    '**********************************************************************************

    Private Sub Espanol_RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Espanol_RadioButton.CheckedChanged
        Call Cambio_Provisional_Idioma()
    End Sub
    Private Sub English_RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles English_RadioButton.CheckedChanged
        Call Cambio_Provisional_Idioma()
    End Sub
    Private Sub NederlandseRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NederlandseRadioButton.CheckedChanged
        Call Cambio_Provisional_Idioma()

    End Sub
    ''' <summary>
    ''' The handlers fire for the button being unchecked as well as the one being checked, so every
    ''' button is read rather than the sender. Only this dialog changes, and nothing is saved until
    ''' Accept.
    ''' </summary>
    Private Sub Cambio_Provisional_Idioma()
        If Espanol_RadioButton.Checked = True Then ValorIdioma = 0
        If Francais_RadioButton.Checked = True Then ValorIdioma = 1
        If English_RadioButton.Checked = True Then ValorIdioma = 2
        If NederlandseRadioButton.Checked = True Then ValorIdioma = 3
        Cambiar_Idioma()

    End Sub

    '**********************************************************************************
    '******************	CONTROL DE ACTIVACION DE INFORMES   ***************************
    '**********************************************************************************
    Private Sub ActivarImpresion_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivarImpresion_Button.Click
        ' The typed text must equal Clave_Seguridad, the digits Crear_Codigo stored; a wrong entry
        ' does nothing and shows no message.
        If Me.PasswordTextBox.Text = My.Settings.Clave_Seguridad Then
            ' Load shows the key panel only while Programa_Protegido is True, so it disappears
            ' from the next opening on.
            My.Settings.Programa_Protegido = False
            MsgBox(Mensaje_Activado(ValorIdioma))
        End If

    End Sub

    ''' <summary>
    ''' Builds a shown code of seven characters (capital, digit, small letter, digit, digit,
    ''' capital, capital) plus a numeric key made from the array positions of the three capitals.
    ''' For example, positions 3, 12 and 26 give C, L and Z, a code such as "C4x27LZ" and the key
    ''' "31226".
    ''' </summary>
    Sub Crear_Codigo()

        '******** CREACION DE CLAVE DE ACTIVACIÓN *******


        Dim Clave_Array() As String = New String() {"-", "a", "b", "c", "d", "e", "f", "g", "h", "i", "j", "k", "l", "m", "n", "o", "p", _
                       "q", "r", "s", "t", "u", "v", "w", "x", "y", "z"}
        Dim Codigo_Creado(6) As String
        Dim codigo As String = ""
        Dim Indice(2) As Integer
        ' With bounds 1 and 26, "-" at position 0 is never picked.
        Indice(0) = Aleatorio(1, 26)
        Indice(1) = Aleatorio(1, 26)
        Indice(2) = Aleatorio(1, 26)


        Dim Text_codigo As String = ""

        Codigo_Creado(0) = UCase(Clave_Array(Indice(0)))
        Codigo_Creado(1) = CStr(Aleatorio(1, 9))
        ' This small letter comes from a separate draw and plays no part in the key.
        Codigo_Creado(2) = Clave_Array(Aleatorio(1, 26))
        Codigo_Creado(3) = CStr(Aleatorio(1, 9))
        Codigo_Creado(4) = CStr(Aleatorio(1, 9))
        Codigo_Creado(5) = UCase(Clave_Array(Indice(1)))
        Codigo_Creado(6) = UCase(Clave_Array(Indice(2)))
        For conta As Integer = 0 To 6
            codigo = codigo & Codigo_Creado(conta)
        Next

        ' The positions are joined without separators, so the key has between 3 and 6 digits.
        For conta As Integer = 0 To 2
            Text_codigo = Text_codigo & CStr(Indice(conta))
        Next

        With My.Settings
            .Clave_Seguridad = Text_codigo
            .Codigo_Seguridad = codigo
            ' Setting this flag stops Load from generating a new code next time.
            .Codigo_Seguridad_Creado = True
        End With

        '************** FIN DE CREACION DE CLAVE DE ACTIVACIÓN **********
    End Sub
    ''' <summary>
    ''' Rnd returns a value in [0, 1), so the expression runs from Maximo down to just above Minimo,
    ''' and CInt rounds it to an integer within both bounds. For Aleatorio(1, 9), Rnd = 0.5 gives -8
    ''' × 0.5 + 9 = 5. Each end value covers only half a unit of that range, so it comes up about
    ''' half as often.
    ''' </summary>
    Private Function Aleatorio(ByVal Minimo As Integer, ByVal Maximo As Integer) As Integer
        ' Reseeds from the system timer on every call.
        Randomize()
        Return CInt(((Minimo - Maximo) * Rnd() + Maximo))
    End Function



    Private Sub Marca_ComboBox_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Marca_ComboBox.DropDownClosed
        ' Index 0 is "Airflow", the same rule Load uses; this only changes visibility, and the
        ' brand is saved on Accept.
        Me.PreciosSIG_GroupBox.Visible = (Marca_ComboBox.SelectedIndex <> 0)
    End Sub
End Class
