' Synchronises the diffuser adjustment controls on the form with the supply-air template
' (Plantilla_Impulsion), the editable parameters (Parametros_Impulsion) and the diffusers of the
' current room (Local_En_Curso.Difusores). Actualizar_Ajustes picks which adjustment panels to
' show for the diffusion type and loads their values, and for linear ceiling diffusers it also
' rebuilds the row and column combo boxes and the direction panel. Choosing a row and column marks
' diffusers as selected and fills Lista_Seleccionados, which the direction trackbar and the
' turbulent-flow checkbox then write into. Combo_Direcciones_Activo must be True before combo
' changes reach the selection logic, and each edit ends by redrawing the geometry or the jet.
Partial Public Class Form_Impulsion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves the four adjustment panels into Panel_AjusteGeometriaResultados, then shows only those
    ''' that apply to the template's diffusion type.
    ''' </summary>
    Private Sub Actualizar_Ajustes()
        With Plantilla_Impulsion

            Panel_Horizontal.Parent = Panel_AjusteGeometriaResultados
            Panel_Direccion.Parent = Panel_AjusteGeometriaResultados
            Panel_IV.Parent = Panel_AjusteGeometriaResultados
            Panel_Vertical.Parent = Panel_AjusteGeometriaResultados


            ' There is no Case Else, so any other diffusion type leaves every panel's visibility
            ' as it already was.
            Select Case .Tipo_Difusion
                Case "Rejillas (pared)", "Rejillas (consola)"
                    ' For grilles, the horizontal panel shows when either the first or the second
                    ' deflection is configured as "H", and the vertical panel shows when either is
                    ' "V".
                    Panel_Horizontal.Visible = .Config_Primera_Deflexion = "H" Or .Config_Segunda_Deflexion = "H"
                    H_NumericUpDown.Enabled = Panel_Horizontal.Visible
                    H_NumericUpDown.Increment = 5
                    H_NumericUpDown.Maximum = 30
                    H_NumericUpDown.Minimum = -30
                    ' Minimum and Maximum are set before Value, because a NumericUpDown rejects a
                    ' Value outside its current range with ArgumentOutOfRangeException. Setting
                    ' Value also raises H_NumericUpDown_ValueChanged whenever the value changes.
                    H_NumericUpDown.Value = Parametros_Impulsion.Orientacion_Horizontal
                    Panel_Vertical.Visible = .Config_Primera_Deflexion = "V" Or .Config_Segunda_Deflexion = "V"
                    V_NumericUpDown.Enabled = Panel_Vertical.Visible
                    V_NumericUpDown.Increment = 5
                    V_NumericUpDown.Maximum = 60
                    V_NumericUpDown.Minimum = 0
                    V_NumericUpDown.Value = Parametros_Impulsion.Orientacion_Vertical
                    Panel_IV.Visible = False
                    Panel_Direccion.Visible = False
                Case "Toberas de largo alcance (pared)"
                    Horizontal_Label.Text = Texto_Horizontal_rejillas(ValorIdioma)
                    Panel_Horizontal.Visible = True
                    H_NumericUpDown.Enabled = True
                    H_NumericUpDown.Increment = 5
                    H_NumericUpDown.Maximum = 30
                    H_NumericUpDown.Minimum = -30
                    H_NumericUpDown.Increment = 1
                    H_NumericUpDown.Maximum = 30
                    H_NumericUpDown.Minimum = -30
                    H_NumericUpDown.Value = Parametros_Impulsion.Orientacion_Horizontal
                    Panel_Vertical.Visible = False
                    Panel_IV.Visible = False
                    Panel_Direccion.Visible = False
                Case "Difusores (techo)"
                    ' The IV slider appears only when the template allows more than one
                    ' configuration. The intermediate marker panel is shown only when it allows
                    ' exactly 2.
                    Panel_IV.Visible = .Configuracion > 1
                    If Panel_IV.Visible Then
                        PanelEsconderIntermedia.Visible = .Configuracion = 2
                        IV_TrackBar.Value = Parametros_Impulsion.Configuracion
                    End If
                    ' A template with a single configuration forces the parameter back to 1, even
                    ' when it was left at another value.
                    If Plantilla_Impulsion.Configuracion = 1 Then Parametros_Impulsion.Configuracion = 1
                    Panel_Direccion.Visible = False
                    Panel_Horizontal.Visible = False
                    Panel_Vertical.Visible = False
                Case "Difusores lineales (techo)"
                    Panel_IV.Visible = .Configuracion > 1
                    If Panel_IV.Visible Then
                        PanelEsconderIntermedia.Visible = .Configuracion = 2
                        IV_TrackBar.Value = Parametros_Impulsion.Configuracion
                        ' Configuration 2 sets every diffuser of the room to two active
                        ' directions.
                        If Parametros_Impulsion.Configuracion = 2 Then
                            For Each dif In Local_En_Curso.Difusores
                                dif.Direcciones_Activas = 2
                            Next
                        End If
                    End If
                    Panel_Horizontal.Visible = False
                    Panel_Vertical.Visible = False
                    Panel_Direccion.Visible = True
                    ' The direction panel is made visible before this call, because
                    ' Actualizar_Panel_Direcciones does nothing while the panel is hidden.
                    Actualizar_Panel_Direcciones()
                    ActualizarFilaColumna_ComboBox()
            End Select
        End With
        ' The adjustment caption and its line are shown only if at least one of the four panels is
        ' visible.
        Label_Ajuste.Visible = (Panel_Horizontal.Visible Or Panel_Direccion.Visible Or Panel_IV.Visible Or Panel_Vertical.Visible)
        LineShape_Ajuste.Visible = Label_Ajuste.Visible
    End Sub
    ''' <summary>
    ''' Refreshes the direction panel, but only while that panel is visible. Row, column and
    ''' direction editing are enabled only in configuration 1.
    ''' </summary>
    Private Sub Actualizar_Panel_Direcciones()
        If Panel_Direccion.Visible Then
            Fila_ComboBox.Enabled = Parametros_Impulsion.Configuracion = 1
            Columna_ComboBox.Enabled = Parametros_Impulsion.Configuracion = 1
            Panel_AjusteDireccion.Enabled = Parametros_Impulsion.Configuracion = 1 And Parametros_Impulsion.Difusor_Seleccionado

            ' When the template has no turbulent flow, the checkbox is hidden and the flag is
            ' cleared on every diffuser, so no stale turbulent setting survives.
            If Plantilla_Impulsion.Flujo_Turbulento Then
                CheckBox_FlujoTurbulento.Visible = 1
            Else
                CheckBox_FlujoTurbulento.Visible = 0
                For Each dif As Estructure_Difusor In Local_En_Curso.Difusores
                    dif.Flujo_TurbulentoActivado = False
                Next
            End If

            ' The arrow images are chosen from the cosine of Orientacion_General times
            ' Conv_Radian. For 1 or -1 the right and left images are swapped, and for 0 the sign
            ' of the sine decides. Any other result leaves the images unchanged.
            Select Case Cosinus((Parametros_Impulsion.Orientacion_General) * Conv_Radian)
                Case 1
                    PictureBox_FlechaDerecha.BackgroundImage = ListaFlecha.Images(1)
                    PictureBox_FlechaIzquierda.BackgroundImage = ListaFlecha.Images(3)
                Case -1
                    PictureBox_FlechaDerecha.BackgroundImage = ListaFlecha.Images(3)
                    PictureBox_FlechaIzquierda.BackgroundImage = ListaFlecha.Images(1)
                Case 0
                    If Sinus((Parametros_Impulsion.Orientacion_General) * Conv_Radian) = -1 Then
                        PictureBox_FlechaDerecha.BackgroundImage = ListaFlecha.Images(0)
                        PictureBox_FlechaIzquierda.BackgroundImage = ListaFlecha.Images(2)
                    Else
                        PictureBox_FlechaDerecha.BackgroundImage = ListaFlecha.Images(2)
                        PictureBox_FlechaIzquierda.BackgroundImage = ListaFlecha.Images(0)
                    End If
            End Select
            ' The trackbar range becomes 0 to Altura_Nominal, so its value is read as the number
            ' of ways on the right side.
            TrackBar_Direccion.Maximum = Parametros_Impulsion.Altura_Nominal
            Actualizar_Seleccion_FilaColumnaComboBox()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the column and row lists. For example, N_ColumnaX = 3 gives "-", "All", "1", "2",
    ''' "3", while a single column gives only "-" and "1", with no "All".
    ''' </summary>
    Public Sub ActualizarFilaColumna_ComboBox()
        With Parametros_Impulsion
            ' The flag is cleared while DataSource is replaced, so the SelectedIndexChanged events
            ' raised by rebinding are ignored by Actualizar_Seleccion_FilaColumnaComboBox.
            Combo_Direcciones_Activo = False

            If (.N_ColumnaX > 1) Then
                ' The array has N+2 slots (indices 0 to N+1): index 0 holds "-", index 1 holds
                ' "All" and index i+1 holds the number i.
                Dim coleccionColumana(.N_ColumnaX + 1) As String
                coleccionColumana(0) = "-"
                coleccionColumana(1) = "All"
                For i = 1 To .N_ColumnaX Step 1
                    coleccionColumana(i + 1) = i
                Next
                Columna_ComboBox.DataSource = coleccionColumana.ToList
            Else
                Dim coleccionColumana() As String = {"-", 1}
                Columna_ComboBox.DataSource = coleccionColumana.ToList
            End If

            If (.N_LineaY > 1) Then
                Dim coleccionFila(.N_LineaY + 1) As String
                coleccionFila(0) = "-"
                coleccionFila(1) = "All"
                For i = 1 To .N_LineaY Step 1
                    coleccionFila(i + 1) = i
                Next
                Fila_ComboBox.DataSource = coleccionFila.ToList
            Else
                Dim coleccionFila() As String = {"-", 1}
                Fila_ComboBox.DataSource = coleccionFila.ToList
            End If

            Combo_Direcciones_Activo = True
        End With
    End Sub

    Private Sub Fila_ComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Fila_ComboBox.SelectedIndexChanged
        Actualizar_Seleccion_FilaColumnaComboBox()
    End Sub
    Private Sub Columna_ComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Columna_ComboBox.SelectedIndexChanged
        Actualizar_Seleccion_FilaColumnaComboBox()
    End Sub
    Private Sub Actualizar_Seleccion_FilaColumnaComboBox()
        ' Selection proceeds only when rebinding has finished, the configuration is 1, and both
        ' combos hold a value other than "-" or an empty string. Otherwise the geometry is redrawn
        ' with the first Dibujo_Geo argument False.
        Dim Validador As Boolean = (Combo_Direcciones_Activo And Parametros_Impulsion.Configuracion = 1)
        Validador = ((Validador And (Columna_ComboBox.SelectedValue <> "-")) And (Columna_ComboBox.SelectedValue <> ""))
        Validador = ((Validador And (Fila_ComboBox.SelectedValue <> "-")) And (Fila_ComboBox.SelectedValue <> ""))
        Panel_AjusteDireccion.Enabled = Validador
        If Validador Then
            Seleccionar_Difusores()
            Actualizar_Direccion_Difusor()
            Ver_Difusor_Seleccionado()
        Else
            Dibujo_Geo(False, Local_En_Curso.BitMap_Geometria, False, True, False)
        End If
    End Sub
    ''' <summary>
    ''' Clears every diffuser's selected flag, marks the diffusers chosen by the column and row
    ''' combos, and rebuilds Lista_Seleccionados in the order of Local_En_Curso.Difusores.
    ''' </summary>
    Public Sub Seleccionar_Difusores()
        For Each dif In Local_En_Curso.Difusores
            dif.Seleccionado = False
        Next
        Lista_Seleccionados = New List(Of Estructure_Difusor)
        With Parametros_Impulsion
            ' Difusor_Seleccionado is True only when neither combo shows "-".
            .Difusor_Seleccionado = (Columna_ComboBox.SelectedItem <> "-") And (Fila_ComboBox.SelectedItem <> "-")
            If .Difusor_Seleccionado Then
                Dim LAM As String = Columna_ComboBox.SelectedItem
                Dim LIN As String = Fila_ComboBox.SelectedItem
                ' A missing item falls back to the first column or row; the number 1 is converted
                ' to the string "1".
                If LAM Is Nothing Then LAM = 1
                If LIN Is Nothing Then LIN = 1

                ' There are four cases. A column and a row select one diffuser, a column with
                ' "All" selects that whole column, "All" with a row selects that whole row, and
                ' "All" in both selects every diffuser.
                If (LAM <> "All") Then
                    If (LIN <> "All") Then
                        DifusorColFil(LAM, LIN).Seleccionado = True
                    Else
                        For i = 1 To .N_LineaY
                            DifusorColFil(LAM, i).Seleccionado = True
                        Next
                    End If
                Else
                    If (LIN <> "All") Then
                        For i = 1 To .N_ColumnaX
                            DifusorColFil(i, LIN).Seleccionado = True
                        Next
                    Else
                        For Each dif In Local_En_Curso.Difusores
                            dif.Seleccionado = True
                        Next
                    End If
                End If
            End If
        End With
        For Each dif In Local_En_Curso.Difusores
            If dif.Seleccionado Then Lista_Seleccionados.Add(dif)
        Next
    End Sub
    ''' <summary>
    ''' Takes the first selected diffuser as the reference and makes sure all selected diffusers
    ''' share its way factor, turbulent flag and active directions, asking the user before
    ''' overwriting them. It relies on Lista_Seleccionados holding at least one diffuser, since
    ''' First throws on an empty list.
    ''' </summary>
    Private Sub Actualizar_Direccion_Difusor()
        Dim Mismos_Parametros As Boolean = False
        If Parametros_Impulsion.Difusor_Seleccionado And Parametros_Impulsion.Configuracion = 1 Then
            Dim Flujo_Turbulento As Boolean = Lista_Seleccionados.First.Flujo_TurbulentoActivado
            Dim Factor_Vias As Integer = Lista_Seleccionados.First.Factor_Vias
            Dim Dir_Activas As Integer = Lista_Seleccionados.First.Direcciones_Activas
            ' The reference factor is clamped to the nominal number of ways and written to every
            ' selected diffuser. For example, with Altura_Nominal 4 and a factor of 6, all
            ' selected diffusers get 4.
            If Factor_Vias > Parametros_Impulsion.Altura_Nominal Then
                Factor_Vias = Parametros_Impulsion.Altura_Nominal
                For Each dif As Estructure_Difusor In Lista_Seleccionados
                    dif.Factor_Vias = Factor_Vias
                Next
            End If
            Dim Iguales As Boolean = True
            If Lista_Seleccionados.Count > 1 Then
                For Each dif As Estructure_Difusor In Lista_Seleccionados
                    If Factor_Vias <> dif.Factor_Vias Then Iguales = False
                    If dif.Flujo_TurbulentoActivado <> Flujo_Turbulento Then Iguales = False
                    If dif.Direcciones_Activas <> Dir_Activas Then Iguales = False
                Next
            End If
            If Iguales Then
                Mismos_Parametros = True
            Else
                If MsgBox(Aviso_Difusor_Seleccionado(ValorIdioma), vbOKCancel) = vbOK Then
                    For Each dif In Lista_Seleccionados
                        dif.Factor_Vias = Factor_Vias
                        dif.Flujo_TurbulentoActivado = Flujo_Turbulento
                        dif.Direcciones_Activas = Dir_Activas
                        ' After copying, a non-turbulent diffuser with only one nominal way gets
                        ' -1 active directions.
                        If Not Flujo_Turbulento And Parametros_Impulsion.Altura_Nominal = 1 Then dif.Direcciones_Activas = -1
                    Next
                    Mismos_Parametros = True
                Else
                    ' Cancelling resets both combos to "-". That raises their SelectedIndexChanged
                    ' handlers, which stop selection and redraw without a highlight.
                    Columna_ComboBox.SelectedIndex = 0
                    Fila_ComboBox.SelectedIndex = 0
                    Mismos_Parametros = False
                End If
            End If
            If Mismos_Parametros Then
                CheckBox_FlujoTurbulento.Checked = Flujo_Turbulento
                ' Setting the trackbar can raise TrackBar_Direccion_ValueChanged, which writes the
                ' same factor back to the selection unless the turbulent checkbox is checked.
                TrackBar_Direccion.Value = Factor_Vias
                Label_ViasDerecha.Text = Lista_Seleccionados.First.Factor_Vias
                ' The left side shows the remaining ways. For example, nominal 4 and factor 3 give
                ' 3 on the right and 1 on the left.
                Label_ViasIzquierda.Text = Parametros_Impulsion.Altura_Nominal - Lista_Seleccionados.First.Factor_Vias
                Dibujar_Geometria()
                Actualizar_Dibujo(False)
            Else
                Label_ViasDerecha.Text = ""
                Label_ViasIzquierda.Text = ""
            End If
        End If
        ' Runs whether or not anything was selected, so the highlight always matches the current
        ' selection.
        Ver_Difusor_Seleccionado()
    End Sub
    Private Sub Ver_Difusor_Seleccionado()
        With Parametros_Impulsion
            If (.Difusor_Seleccionado And .Configuracion = 1) Then
                ' The first argument is True only when there is a selection in configuration 1, so
                ' only then is the geometry drawn with the selection shown.
                Dibujo_Geo(True, Local_En_Curso.BitMap_Geometria, False, True, False)
            Else
                Dibujo_Geo(False, Local_En_Curso.BitMap_Geometria, False, True, False)
            End If
        End With
    End Sub
    Private Sub TrackBar_Direccion_ValueChanged(sender As Object, e As EventArgs) Handles TrackBar_Direccion.ValueChanged
        ' Direction edits apply only to a non-empty selection and only while turbulent flow is
        ' unchecked.
        If Lista_Seleccionados.Count > 0 And Not CheckBox_FlujoTurbulento.Checked Then
            Dim V_Nom As Integer = Parametros_Impulsion.Altura_Nominal
            Dim DirActivas As Integer = 0
            ' Position 0 means -1 directions, the maximum means 1, and anything between means 2.
            ' With Maximum 4, the values 0, 2 and 4 give -1, 2 and 1. Case 0 is tested first, so a
            ' maximum of 0 yields -1.
            Select Case TrackBar_Direccion.Value
                Case 0
                    DirActivas = -1
                Case TrackBar_Direccion.Maximum
                    DirActivas = 1
                Case Else
                    DirActivas = 2
            End Select
            For Each dif As Estructure_Difusor In Lista_Seleccionados
                dif.Factor_Vias = TrackBar_Direccion.Value
                dif.Direcciones_Activas = DirActivas
            Next
            Label_ViasDerecha.Text = Lista_Seleccionados.First.Factor_Vias
            Label_ViasIzquierda.Text = V_Nom - Lista_Seleccionados.First.Factor_Vias
            Dibujar_Geometria()
            Actualizar_Dibujo(False)
        Else
            Label_ViasDerecha.Text = ""
            Label_ViasIzquierda.Text = ""
        End If
    End Sub
    Private Sub CheckBox_FlujoTurbulento_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_FlujoTurbulento.CheckedChanged
        ' Checking turbulent flow forces two active directions and disables the way-orientation
        ' panel. Unchecking runs Actualizar_Direccion_Difusor again to restore the way labels.
        If Lista_Seleccionados.Count > 0 Then
            For Each dif As Estructure_Difusor In Lista_Seleccionados
                dif.Flujo_TurbulentoActivado = CheckBox_FlujoTurbulento.Checked
                If dif.Flujo_TurbulentoActivado Then
                    dif.Direcciones_Activas = 2
                End If
            Next
            Panel_AjusteOrientacionVias.Enabled = Not CheckBox_FlujoTurbulento.Checked
            If CheckBox_FlujoTurbulento.Checked Then
                Label_ViasDerecha.Text = ""
                Label_ViasIzquierda.Text = ""
            Else
                Actualizar_Direccion_Difusor()
            End If
            Dibujar_Geometria()
            Actualizar_Dibujo(False)
        End If
    End Sub
    Private Sub IV_TrackBar_ValueChanged(sender As Object, e As EventArgs) Handles IV_TrackBar.ValueChanged
        ' Mono raises ValueChanged while InitializeComponent sets the range, before any template.
        If Plantilla_Impulsion Is Nothing Then Exit Sub
        ' When the template allows fewer than 3 configurations, position 2 is skipped: coming from
        ' 1 the slider jumps to 3, otherwise to 1. Setting Value raises this handler again for the
        ' new position before the outer call continues.
        If Plantilla_Impulsion.Configuracion < 3 And IV_TrackBar.Value = 2 Then
            If Posicion_Anterior = 1 Then
                IV_TrackBar.Value = 3
            Else
                IV_TrackBar.Value = 1
            End If
        End If

        ' The parameter follows the slider only while the IV panel is shown. Posicion_Anterior is
        ' then stored so the next skip over position 2 knows the direction of travel.
        If Panel_IV.Visible Then Parametros_Impulsion.Configuracion = IV_TrackBar.Value
        Posicion_Anterior = IV_TrackBar.Value
        If Parametros_Impulsion.Configuracion = 2 Then
            For Each dif As Estructure_Difusor In Local_En_Curso.Difusores
                dif.Direcciones_Activas = 2
                ' In configuration 2, every diffuser gets two directions and half the nominal
                ' ways.
                dif.Factor_Vias = Parametros_Impulsion.Altura_Nominal / 2
            Next
        ElseIf Parametros_Impulsion.Configuracion = 1 Then
            For Each dif As Estructure_Difusor In Local_En_Curso.Difusores
                ' In configuration 1 the factor is rounded to a whole number, and directions are
                ' derived the same way as from the trackbar. Turbulent flow or a factor strictly
                ' between 0 and nominal gives 2, a factor of 0 gives -1, and the full nominal
                ' gives 1.
                dif.Factor_Vias = Math.Round(dif.Factor_Vias, 0)
                If dif.Flujo_TurbulentoActivado Then
                    dif.Direcciones_Activas = 2
                ElseIf dif.Factor_Vias = 0 Then
                    dif.Direcciones_Activas = -1
                ElseIf dif.Factor_Vias = Parametros_Impulsion.Altura_Nominal Then
                    dif.Direcciones_Activas = 1
                Else
                    dif.Direcciones_Activas = 2
                End If
            Next
        End If
        ' The direction panel and the selection are refreshed only when the direction panel is
        ' shown, that is for linear ceiling diffusers.
        If Panel_Direccion.Visible Then
            Actualizar_Panel_Direcciones()
            Seleccionar_Difusores()
        End If
        Dibujo_Geo(False, Local_En_Curso.BitMap_Geometria, False, True, False)
        Actualizar_Dibujo(False)
    End Sub
    Private Sub H_NumericUpDown_ValueChanged(sender As Object, e As EventArgs) Handles H_NumericUpDown.ValueChanged
        ' Horizontal orientation is stored straight from the control, and the jet drawing is
        ' redrawn.
        Parametros_Impulsion.Orientacion_Horizontal = H_NumericUpDown.Value
        Actualizar_Dibujo(False)
    End Sub
    Private Sub V_NumericUpDown_ValueChanged(sender As Object, e As EventArgs) Handles V_NumericUpDown.ValueChanged
        ' Grilles, the types that show this control, store the value as Orientacion_Vertical, which
        ' the jet and the report read. Other types store it in Orientacion_Horizontal_Verano.
        If Plantilla_Impulsion.Tipo_Difusion = "Rejillas (pared)" Or Plantilla_Impulsion.Tipo_Difusion = "Rejillas (consola)" Then
            Parametros_Impulsion.Orientacion_Vertical = V_NumericUpDown.Value
        Else
            Parametros_Impulsion.Orientacion_Horizontal_Verano = V_NumericUpDown.Value
        End If
        ' The redraw runs whichever field received the value.
        Actualizar_Dibujo(False)
    End Sub

End Class
