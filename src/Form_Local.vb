''' <summary>
''' Shows two images of the current Local_En_Curso, with a side menu that picks the plotted quantity
''' (velocity, temperature or induction), its first iso level and an X-Z or Y-Z view. Drawing always
''' goes through Dibujar, which calls Module2.Dibujo and then reloads both PictureBoxes from the
''' paths stored in Local_En_Curso, but only while the shared flags Desactivar_Dibujo and Cargado
''' allow it. Picking a quantity runs CambiarCurvas, which sets Iso1's range, step and unit. It then
''' calls Actualizar_Formulario to sync the controls from Local_En_Curso and redraw. Editing Iso1
''' writes the value back into Local_En_Curso, shows its double and triple in Iso2 and Iso3,
''' recolours the swatches and redraws. Two private flags mute the Iso1 and X-Z handlers while the
''' form changes those controls itself, so a single change does not redraw again and again.
''' </summary>
Public Class Form_Local
    'Variables módulo
    Dim Contador_Tiempo_2 As Integer     'Contador discriminatorio para temporización

    'Variables de control global
    Dim Desactivar_Filas_Columnas As Boolean = False
    ''' <summary>
    ''' True only while CambiarCurvas resets Iso1's Minimum, Maximum and Value. NumericUpDown raises
    ''' ValueChanged when a new range clamps the value, and without this flag Iso1_ValueChanged
    ''' would write a half-set value into the local and redraw.
    ''' </summary>
    Dim Desactivar_Iso As Boolean = False
    ''' <summary>
    ''' True while Actualizar_Formulario sets the view radio buttons and runs Actualizar_Vistas.
    ''' Each toggle would otherwise run CambiarVista and Dibujar in X_Z_RadioButton_CheckedChanged;
    ''' the form instead does these once after the flag is cleared.
    ''' </summary>
    Dim Desactivar_CheckBox As Boolean = False

    'Variables de control gráficos
    Dim Unidad_Escala As String = " m/s"

    ''' <summary>
    ''' The two combo handlers are attached with AddHandler after InitializeComponent, because the
    ''' combo boxes exist only once that call has built them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler XZ_ComboBox.SelectedIndexChanged, AddressOf XZ_ComboBox_SelectedIndexChanged
        AddHandler YZ_ComboBox.SelectedIndexChanged, AddressOf YZ_ComboBox_SelectedIndexChanged
    End Sub

    'Eventos excepcionales de carga de formulario                                                       'OK [24-04-2015]
    '-------------------------------------------
    Private Sub Local_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Dock = DockStyle.Fill                         'Define alineación en MDIchild
        ' The temperature choice is greyed out for the user from load on. Actualizar_Formulario
        ' can still check it in code when IsoSeleccionado is 1, and CambiarCurvas still handles
        ' that case.
        Temperatura_RadioButton.Enabled = False

        ' Language texts go first, then the Iso swatch colours, then the view buttons.
        ' Actualizar_Vistas may check X_Z_RadioButton here with Desactivar_CheckBox False, so its
        ' handler can run CambiarVista and Dibujar. Dibujar still does nothing until Cargado is
        ' True.
        Cambiar_Idioma()                        'Llamada a la subrutina de actualización de idioma de objetos
        Actualizar_Colores()                    'Llamada a la subrutina que actualiza los colores
        Actualizar_Vistas()

    End Sub
    Private Sub Local_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint                                                         'OK [24-04-2015]
        '-------------------------------------------                                                    'OK [02-07-2015]
        If Desactivar_Dibujo = False Then 'Dibuja el gráfico                                            'OK [02-07-2015]
            ' Each repaint calls Dibujar, which calls Module2.Dibujo again and reloads both
            ' images, unless the shared Desactivar_Dibujo flag is set.
            Dibujar()
        End If
    End Sub

#Region " Gestión funciones de dibujo "
    ''' <summary>
    ''' Pushes Local_En_Curso back into the controls. Checking a quantity radio that was not yet
    ''' checked fires its CheckedChanged, so CambiarCurvas runs and calls this method again. On that
    ''' second pass the radio is already checked, so no further event fires and the loop stops.
    ''' Setting Iso1.Value here is not muted, so Iso1_ValueChanged also runs when the value differs.
    ''' </summary>
    Friend Sub Actualizar_Formulario()                                                                  'OK [24-04-2015]
        '--------------------------------                                                               'OK [02-07-2015]
        With Local_En_Curso                                                                             'OK [02-07-2015]
            ' IsoSeleccionado 0, 1 and 2 map to velocity, temperature and induction. Any other
            ' value leaves the radios and Iso1 as they are. Iso1.Value must fall inside the range
            ' CambiarCurvas last set for that quantity.
            Select Case .IsoSeleccionado
                Case 0
                    Velocidad_RadioButton.Checked = True
                    Iso1.Value = .IsoVelocidad
                Case 1
                    Temperatura_RadioButton.Checked = True
                    Iso1.Value = .IsoTemperatura
                Case 2
                    Induccion_RadioButton.Checked = True
                    Iso1.Value = .IsoInduccion
            End Select

            ' Mutes X_Z_RadioButton_CheckedChanged while both view radios and Actualizar_Vistas
            ' change the checked state. This way the view is rebuilt and drawn only once, below.
            Desactivar_CheckBox = True

            X_Z_RadioButton.Checked = .VisualizarFilas
            Y_Z_RadioButton.Checked = Not .VisualizarFilas

            ' Runs after VisualizarFilas is copied, so for impulsion types that force a view,
            ' Actualizar_Vistas overrides the stored choice.
            Actualizar_Vistas()

            Desactivar_CheckBox = False

            ' Called only after the flag is cleared and the radios hold their final state, so
            ' CambiarVista sees the settled view before the single Dibujar that follows.
            CambiarVista()
        End With
        Dibujar()
    End Sub
    ''' <summary>
    ''' Skips all drawing while Desactivar_Dibujo is set or before Cargado is True. The order
    ''' matters: Module2.Dibujo is called before the image paths are loaded into the PictureBoxes.
    ''' </summary>
    Friend Sub Dibujar()                                                                                                 'OK [03-07-2015]
        '-------------------                                                                                             'OK [03-07-2015]
        If Desactivar_Dibujo = False And Cargado = True Then                                                            'OK [03-07-2015]
            Call Module2.Dibujo(Local_En_Curso)                                                                         'OK [03-07-2015]
            ' Stored paths use backslashes; each one is swapped for the platform's directory
            ' separator, so on a system that uses "/" a path like a\b.png becomes a/b.png before
            ' the PictureBox loads it.
            Pb_Vena_Y.ImageLocation = Local_En_Curso.Ruta_VenaY.Replace("\", IO.Path.DirectorySeparatorChar)                                                         'OK [03-07-2015]
            PB_Vena_Z.ImageLocation = Local_En_Curso.Ruta_VenaZ.Replace("\", IO.Path.DirectorySeparatorChar)                                                         'OK [03-07-2015]
        End If
    End Sub
#End Region

    ' Gestión de escalares y colores
    Friend Sub Cambiar_Idioma()                                                                                                         'OK [29-04-2015]
        '-------------------------                                                                                                      'OK [02-07-2015]
        IsoVelocidades_GroupBox.Text = IsoTexto(ValorIdioma)                                                                            'OK [29-04-2015]
        ' All captions are picked from their text arrays by the same ValorIdioma index, so every
        ' array must have an entry for each language index in use.
        Seccion_GroupBox.Text = SeccionTexto(ValorIdioma)                                                                               'OK [28-04-2015]

        XZ_Label.Text = XZ_Texto(ValorIdioma)                                                                                           'OK [02-07-2015]
        YZ_Label.Text = YZ_Texto(ValorIdioma)                                                                                           'OK [02-07-2015]

        ' The unit is added after the translated caption. Until CambiarCurvas runs, the field
        ' holds " m/s", without the parentheses CambiarCurvas uses.
        Escala_Label.Text = Escala_Texto(ValorIdioma) & Unidad_Escala                                                                  'OK [02-07-2015]
    End Sub                                                                                                                             'OK [30-04-2015]
    ''' <summary>
    ''' Picks which view radio is checked and whether the user may change it. With no active
    ''' impulsion, both stay visible and keep their current state. Otherwise the diffusion type
    ''' decides.
    ''' </summary>
    Friend Sub Actualizar_Vistas()                               'OK [02-07-2015]
        '---------------------------                                                                                         'OK [02-07-2015]
        If Local_En_Curso.Impulsion_Activa = False Then                                                                     'OK [02-07-2015]
            X_Z_RadioButton.Visible = True                                                                                  'OK [02-07-2015]
            Y_Z_RadioButton.Visible = True                                                                                  'OK [02-07-2015]
        Else                                                                                                                'OK [02-07-2015]
            ' Tipo_Difusion is matched by exact string. A type not listed below leaves the radios
            ' as they are, though the combo update at the end still runs.
            Select Case Plantilla_Impulsion.Tipo_Difusion                                                                   'OK [02-07-2015]
                ' Wall and console grilles, and on the next case long-range wall nozzles, always
                ' use the X-Z view, and both radios are hidden so the user cannot switch.
                Case "Rejillas (pared)", "Rejillas (consola)"                                                               'OK [02-07-2015]
                    X_Z_RadioButton.Checked = True                                                                          'OK [02-07-2015]
                    Y_Z_RadioButton.Checked = False                                                                         'OK [02-07-2015]
                    X_Z_RadioButton.Visible = False                                                                         'OK [02-07-2015]
                    Y_Z_RadioButton.Visible = False                                                                         'OK [02-07-2015]
                Case "Toberas de largo alcance (pared)"                                                                     'OK [24-04-2015]
                    X_Z_RadioButton.Checked = True                                                                          'OK [24-04-2015]
                    Y_Z_RadioButton.Checked = False                                                                         'OK [24-04-2015]
                    X_Z_RadioButton.Visible = False                                                                         'OK [02-07-2015]
                    Y_Z_RadioButton.Visible = False                                                                         'OK [02-07-2015]
                ' Ceiling diffusers keep both radios visible but preset the view. X-Z is chosen
                ' only when the absolute result of Cosinus on the general orientation compares
                ' exactly equal to 1; any other result selects Y-Z.
                Case "Difusores (techo)"                                                                                    'OK [24-04-2015]
                    X_Z_RadioButton.Visible = True                                                                          'OK [02-07-2015]
                    Y_Z_RadioButton.Visible = True                                                                          'OK [02-07-2015]
                    Dim Coseno As Single = _
                        Math.Abs(Cosinus(Parametros_Impulsion.Orientacion_General * Conv_Radian))                           'OK [02-07-2015]
                    If Coseno = 1 Then                                                                                      'OK [02-07-2015]
                        X_Z_RadioButton.Checked = True                                                                      'OK [02-07-2015]
                        Y_Z_RadioButton.Checked = False                                                                     'OK [02-07-2015]
                    Else                                                                                                    'OK [02-07-2015]
                        X_Z_RadioButton.Checked = False                                                                     'OK [02-07-2015]
                        Y_Z_RadioButton.Checked = True                                                                      'OK [02-07-2015]
                    End If                                                                                                  'OK [02-07-2015]
                ' Linear ceiling diffusers hide both radios. The view follows the orientation of
                ' diffuser (1,1) alone.
                Case "Difusores lineales (techo)"                                                                           'OK [02-07-2015]
                    X_Z_RadioButton.Visible = False                                                                         'OK [02-07-2015]
                    Y_Z_RadioButton.Visible = False                                                                         'OK [02-07-2015]
                    ' X-Z is chosen when the absolute cosine is below 0.1, which holds for angles
                    ' within about 5.7 degrees of 90 or 270. For example, an orientation of 90
                    ' gives a cosine near 0, so X-Z; an orientation of 0 gives 1, so Y-Z.
                    If Math.Abs(Math.Cos(DifusorColFil(1, 1).OrientacionDif * Conv_Radian)) < 0.1 Then                     'OK [02-07-2015]
                        X_Z_RadioButton.Checked = True                                                                      'OK [02-07-2015]
                        Y_Z_RadioButton.Checked = False                                                                     'OK [02-07-2015]
                    Else                                                                                                    'OK [02-07-2015]
                        X_Z_RadioButton.Checked = False                                                                     'OK [02-07-2015]
                        Y_Z_RadioButton.Checked = True                                                                      'OK [02-07-2015]
                    End If                                                                                                  'OK [02-07-2015]
            End Select                                                                                                      'OK [02-07-2015]
        End If

        ' Runs on every path, after the view has been settled, so the row and column combo matches
        ' the chosen view.
        Call Actualizar_Combo_FilasColumnas()                                                                               'OK [02-07-2015]

    End Sub                                                                                                                 'OK [02-07-2015]
    ''' <summary>
    ''' Modif_color is called on Local_En_Curso first, and only then are the three Calc_Color_Iso
    ''' values read into the backgrounds of Iso1, Iso2 and Iso3. Iso1_ValueChanged relies on this
    ''' order to recolour after each edit.
    ''' </summary>
    Friend Sub Actualizar_Colores()                                                                                          'OK [23-04-2015]
        '--------------------------                                                                                      'OK [02-07-2015]
        Call Modif_color(Local_En_Curso)                                                                                    'OK [03-07-2015] 'Función módulo
        Iso1.BackColor = Calc_Color_Iso1                                                                                    'OK [03-07-2015] 'Función módulo
        Iso2.BackColor = Calc_Color_Iso2                                                                                    'OK [03-07-2015] 'Función módulo
        Iso3.BackColor = Calc_Color_Iso3                                                                                    'OK [03-07-2015] 'Función módulo
    End Sub                                                                                                                 'OK [23-04-2015]

    ' Eventos asociados a imágenes
    Private Sub AmpliarY_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ampliar_Planta.Click     'OK [24-04-2015]
        '----------------------------------------                                                                           'OK [02-07-2015]
        Call Ampliar_Dibujo("Ampliar_Vista_Planta")                                                                         'OK [03-07-2015]
    End Sub                                                                                                                 'OK [02-07-2015]
    ''' <summary>
    ''' Passes the same section key string as Ampliar_Seccion_Click, so both routes enlarge the same
    ''' view through Ampliar_Dibujo.
    ''' </summary>
    Private Sub Ampliar_Label_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ampliar_Seccion.Click      'OK [24-04-2015]
        '--------------------------------------                                                                          'OK [02-07-2015]
        Call Ampliar_Dibujo("Ampliar_Vista_Sección")                                                                       'OK [03-07-2015]
    End Sub                                                                                                                 'OK [02-07-2015]

    ' Eventos asociados a elementos del menú lateral
    Private Sub X_Z_RadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles X_Z_RadioButton.CheckedChanged                                                  'OK [24-04-2015]
        '----------------------------------------------                                                                 'OK [02-07-2015]
        If Desactivar_CheckBox = False Then                                                                             'OK [02-07-2015]
            Call CambiarVista()                                                                                         'OK [02-07-2015]
            Call Dibujar()                                                                                              'OK [02-07-2015]
        End If                                                                                                          'OK [02-07-2015]
    End Sub                                                                                                             'OK [02-07-2015]
    ''' <summary>
    ''' Unchecking the previous radio also raises CheckedChanged. Testing Checked here and in the
    ''' next two handlers makes CambiarCurvas run once per switch, for the radio that became
    ''' checked.
    ''' </summary>
    Private Sub Velocidad_RadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Velocidad_RadioButton.CheckedChanged                                      'OK [24-04-2015]
        '----------------------------------------------------                                                          'OK [02-07-2015]
        If Velocidad_RadioButton.Checked = True Then Call CambiarCurvas()                                               'OK [02-07-2015]
    End Sub                                                                                                             'OK [02-07-2015]
    Private Sub Temperatura_RadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Temperatura_RadioButton.CheckedChanged                              'OK [24-04-2015]
        '------------------------------------------------------                                                        'OK [02-07-2015]
        If Temperatura_RadioButton.Checked = True Then Call CambiarCurvas()                                             'OK [02-07-2015]
    End Sub                                                                                                             'OK [02-07-2015]
    Private Sub Induccion_RadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Induccion_RadioButton.CheckedChanged
        '-------------------------------------------------                                                        'OK [02-07-2015]
        If Induccion_RadioButton.Checked = True Then Call CambiarCurvas()                                               'OK [02-07-2015]
    End Sub                                                                                                             'OK [02-07-2015]

    ' MENÚ IZQDO.
    Friend Sub CambiarCurvas()                                                                                                          'OK [23-04-2015]
        '--------------------------                                                                                                  'OK [02-07-2015]
        Dim Local As Estructura_Local = Local_En_Curso                                                                                  'OK [02-07-2015]

        'Parámetros del gráfico
        If Velocidad_RadioButton.Checked = True Then Local.IsoSeleccionado = 0                                                          'OK [24-04-2015]
        If Temperatura_RadioButton.Checked = True Then Local.IsoSeleccionado = 1                                                        'OK [24-04-2015]
        If Induccion_RadioButton.Checked = True Then Local.IsoSeleccionado = 2                                                          'OK [24-04-2015]
        ' From here until Desactivar_Iso is cleared, range and value changes to Iso1 do not reach
        ' Iso1_ValueChanged.
        Desactivar_Iso = True                                                                                                           'OK [25-04-2015]
        With Local
            Select Case .IsoSeleccionado
                Case 0 'Velocidades
                    Iso1.Minimum = 0.1 : Iso1.Maximum = 1 : Iso1.Increment = 0.05                                                           'OK [02-07-2015]
                    Iso1.Value = CDec(.IsoVelocidad)                                                                                        'OK [02-07-2015]
                    '_________________________________
                    Unidad_Escala = " (m/s)"                                                                                            'OK [02-07-2015]
                Case 1 'Temperaturas
                    ' The iso temperature keeps the sign of Delta_T. A Delta_T of zero counts as
                    ' negative.
                    Dim Signo As Integer = Math.Sign(.Delta_T)
                    If Signo = 0 Then Signo = -1
                    ' Flips the stored level when its sign differs. For example, Delta_T = -3 and
                    ' IsoTemperatura = 0.5 give Signo -1 against a sign of 1, so IsoTemperatura
                    ' becomes -0.5. The range below is then -2 to -0.1, and Iso1 shows -0.5.
                    If Signo <> Math.Sign(.IsoTemperatura) Then
                        .IsoTemperatura = -.IsoTemperatura
                    End If
                    If Signo > 0 Then
                        ' Setting Minimum to 0.1 while Maximum is still -0.1 makes NumericUpDown
                        ' raise Maximum to match; the next assignment then widens it to 2.
                        Iso1.Minimum = 0.1 : Iso1.Maximum = 2
                    Else
                        Iso1.Minimum = -2 : Iso1.Maximum = -0.1
                    End If
                    Iso1.Increment = 0.1
                    Iso1.Value = CDec(.IsoTemperatura)
                    '______________________________
                    Unidad_Escala = " (º)"

                Case 2 'Inducción
                    Iso1.Minimum = 1 : Iso1.Maximum = 10 : Iso1.Increment = 0.5                                                                                                      'OK [02-07-2015]
                    Iso1.Value = CDec(.IsoInduccion)                                                                                                                            'OK [25-04-2015]
                    '_________________________________
                    Unidad_Escala = ""                                                                                            'OK [02-07-2015]
            End Select
        End With
        Desactivar_Iso = False                                                                                                          'OK [25-04-2015]

        ' Iso2 and Iso3 show twice and three times Iso1, rounded to 2 decimals. For example, 0.35
        ' gives 0.7 and 1.05.
        Iso2.Text = Math.Round(Iso1.Value * 2, 2)
        Iso3.Text = Math.Round(Iso1.Value * 3, 2)

        Escala_Label.Text = Escala_Texto(ValorIdioma) & Unidad_Escala                                                                   'OK [24-04-2015]
        ' Runs after the range and unit are set, so Iso1.Value there falls in the new range. This
        ' call also does the redraw.
        Actualizar_Formulario()
    End Sub                                                                                                                             'OK [02-07-2015]
    ''' <summary>
    ''' Handles user edits of the first iso level. It stays silent while Desactivar_Iso is set.
    ''' </summary>
    Private Sub Iso1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Iso1.ValueChanged                                                        'OK [24-04-2015]
        '------------------------------------------                                                                      'OK [02-07-2015]
        If Desactivar_Iso = False Then
            Dim Local As Estructura_Local = Local_En_Curso
            With Local
                Select Case .IsoSeleccionado
                    ' The value is stored only in the field of the selected quantity. The other
                    ' two quantities keep their own last levels, which CambiarCurvas restores when
                    ' they are picked again.
                    Case 0 : .IsoVelocidad = Iso1.Value
                    Case 1 : .IsoTemperatura = Iso1.Value
                    Case 2 : .IsoInduccion = Iso1.Value
                End Select
            End With

            ' Same double and triple rule as in CambiarCurvas. For example, 0.25 gives 0.5 and
            ' 0.75.
            Iso2.Text = Math.Round(2 * Iso1.Value, 2)
            Iso3.Text = Math.Round(3 * Iso1.Value, 2)

            ' Recolour before redrawing, so the swatches change in the same step as the new level.
            Call Actualizar_Colores()       'Llamada a la subrutina que actualiza los colores    'OK [02-07-2015]
            Call Dibujar()
        End If                                                        'OK [02-07-2015]
    End Sub                                                                                                         'OK [02-07-2015]
    ''' <summary>
    ''' Passes the same section key as Ampliar_Label_Click. It has no Handles clause, so it runs
    ''' only where it is attached with AddHandler.
    ''' </summary>
    Private Sub Ampliar_Seccion_Click(ByVal sender As Object, ByVal e As System.EventArgs)                                                                               'OK [24-04-2015]
        '-------------------------------------                                                                       'OK [02-07-2015]
        Call Ampliar_Dibujo("Ampliar_Vista_Sección")                                                                    'OK [03-07-2015]
    End Sub                                                                                                             'OK [02-07-2015]
    ''' <summary>
    ''' Passes the same plan key as AmpliarY_Button_Click. It also has no Handles clause.
    ''' </summary>
    Private Sub Ampliar_Planta_Click(ByVal sender As Object, ByVal e As System.EventArgs)                                                                                   'OK [24-04-2015]
        '------------------------------------                                                                        'OK [02-07-2015]
        Call Ampliar_Dibujo("Ampliar_Vista_Planta")                                                                     'OK [03-07-2015]
    End Sub                                                                                                             'OK [02-07-2015]

End Class
