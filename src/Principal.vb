' Main window of the program. On load it fixes the language and brand settings, builds a project
' with one zone holding one local, and prepares a temporary picture folder. It then embeds five
' child forms in splitter panels and tab pages: the local selector, the geometry, the local data,
' supply (Impulsion) and return (Retorno). The handlers read and write shared state held outside
' this class, such as Proyecto, Local_En_Curso, ValorIdioma and the
' Plantilla/Parametros/Resultados globals. Open and New first check Detectar_Cambio and may ask
' through Pregunta_Guardar before the project stream is closed. Print commands clear
' Tabla_Resultados over dBConnection before showing an Imprimir_All form, and two exporters walk
' every zone and local to build CSV lines or an Excel sheet.
Imports System.IO
Imports System.Data.OleDb
Imports Microsoft.Office.Interop

Public Class Principal

    ''' <summary>
    ''' Pixels added to or removed from SplitContainer2.SplitterDistance on each Timer_Animacion
    ''' tick.
    ''' </summary>
    Private Paso_Animacion As Integer = 30
    ''' <summary>
    ''' Splitter distance at which the animation stops; set by Animacion_Local.
    ''' </summary>
    Private Target_Animacion As Integer
    Private Contador_Animacion As Integer = 0
    ''' <summary>
    ''' Direction of the animation: True moves the splitter up to the target, False moves it down.
    ''' </summary>
    Private Crecer_Animacion As Boolean = True

    ''' <summary>
    ''' CSV text built by Exporter_FICOM and written only later, by ExportFicom_Dialog_FileOk. It is
    ''' kept in a field because the dialog's FileOk handler runs as a separate event from the code
    ''' that built the text.
    ''' </summary>
    Dim LineasExportFicom As String

    ''' <summary>
    ''' The steps depend on each other: the project must exist before the temporary bitmap is made
    ''' from its first local, and the child forms must exist before a project is opened from the
    ''' command line and before Cambiar_Marca runs.
    ''' </summary>
    Private Sub Principal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Comprobar el idioma introducido


        Dim Primera_Ves As Boolean = True
        ' Accepts only a stored language index from 0 to 4. Any other value, e.g. 7, leaves
        ' Primera_Ves True, and the index is then reset below.
        For j As Integer = 0 To 4

            If My.Settings.ValorIdiomaSetting = j Then

                Primera_Ves = False
            End If
        Next
        ' Both brand settings are overwritten on every start, so values saved by an earlier
        ' session never carry into this load.
        My.Settings.Multimarca = False
        My.Settings.Marca = "Airflow"

        If Primera_Ves = True Then
            My.Settings.ValorIdiomaSetting = 0 'Francés
        End If
        
        ' The print drop-down reuses the toolbar print button's icon.
        Barra_Imprimir.Image = PrintToolStripButton.Image

        'Establece los valores de selección
        ValorIdioma = My.Settings.ValorIdiomaSetting
        ' This call runs before any child form exists, which is possible because Cambiar_Idioma
        ' only touches this form's own controls. Cambiar_Idioma_Todo is the variant that also
        ' updates the children.
        Cambiar_Idioma()

        ' Generar valores iniciales del proyecto
        Proyecto = New Estructura_Proyecto
        ' The new project gets one zone holding one local, so the Item(0) lookups that follow
        ' always find an entry.
        Dim Zona_Nueva = New Estructura_Zona(Nothing)
        Dim Local_nuevo As New Estructura_Local(Nothing)
        Zona_Nueva.Listado_Locales.Add(Local_nuevo)
        Proyecto.Lista_Zonas.Add(Zona_Nueva)

        ' "?" marks a selection without a name. It is replaced by the first local's name so the
        ' selector has something to show.
        If Proyecto.Seleccion.Nombre_Seleccion = "?" Then
            Proyecto.Seleccion.Nombre_Seleccion = Proyecto.Lista_Zonas.Item(0).Listado_Locales.Item(0).Nombre_Local
        End If

        'Generar directorio temporal

        ' Crear directorio si no existe
        If My.Computer.FileSystem.GetDirectories(System.Windows.Forms.Application.StartupPath + "\Fotos\general", FileIO.SearchOption.SearchAllSubDirectories, "*temporal*").Count = 0 Then
            ' Created only when the recursive search above finds no folder under Fotos\general
            ' whose name contains "temporal". A match at any depth, e.g. a folder named
            ' temporal_old, also skips creation.
            My.Computer.FileSystem.CreateDirectory(System.Windows.Forms.Application.StartupPath + "\Fotos\general\temporal")
        End If

        ' Borrar contenido del directorio
        Limpiar_Carpeta_Temporal()

        'Generar imagene temporal
        Crear_BMP_Temporal(Proyecto.Lista_Zonas.Item(0).Listado_Locales.Item(0))

        ' Genrar formulario y compartimiento para el selector de locates

        MiSeleccion = New Form_SeleccionarLocal
        ' A Form must have TopLevel set to False before it can be added to another control's
        ' Controls collection; otherwise Add throws. The same pattern repeats for every embedded
        ' form below.
        MiSeleccion.TopLevel = False
        SplitContainer3.Panel2.Controls.Add(MiSeleccion)
        ' Both splitters start at 30, the same collapsed distance that Animacion_Local(30, False)
        ' returns SplitContainer2 to.
        SplitContainer3.SplitterDistance = 30
        SplitContainer2.SplitterDistance = 30
        MiSeleccion.Show()

        ' Generar formulario y compartimiento para el geometria del local

        Ver_Local_Abierto = False
        ' The local view starts closed, so the first Ver_Local call opens the selector.
        MiLocal = New Form_Local
        MiLocal.TopLevel = False
        SplitContainer2.Panel2.Controls.Add(MiLocal)
        MiLocal.Show()


        ' Genrar formulario y compartimiento para el datos del local

        MisDatosLocal = New Form_DatoLocal
        MisDatosLocal.TopLevel = False
        ' Tab pages 0, 1 and 2 hold the data, supply and return forms. Actualizar_Tab and
        ' Panel_Local_Paint depend on these exact indexes.
        Tab_Local.TabPages(0).Controls.Add(MisDatosLocal)
        MisDatosLocal.Show()


        ' Genrar formulario y compartimiento para la impulsion del local

        MiImpulsion = New Form_Impulsion
        MiImpulsion.TopLevel = False
        Tab_Local.TabPages(1).Controls.Add(MiImpulsion)
        MiImpulsion.Show()

        ' Genrar formulario y compartimiento para el retorno del local

        MiRetorno = New Form_Retorno
        MiRetorno.TopLevel = False
        Tab_Local.TabPages(2).Controls.Add(MiRetorno)
        MiRetorno.Show()

        ' Agregar Imagenes al menu espadas

        AbrirToolStripMenuItem.Image = ToolStripButton1.Image
        ' The menu entries reuse the icons of the matching toolbar buttons.
        NuevoToolStripMenuItem.Image = ToolStripButton2.Image
        GuardarToolStripMenuItem1.Image = ToolStripButton3.Image


        'Abrir proyecto archivo
        Dim Archivo_Abrir As String
        Try

            ' Index 0 is the executable path, so 1 is the first argument. With no argument the
            ' index is out of range and the empty Catch ignores it. EndsWith ignores case
            ' here, so a path ending in ".af" is opened too.
            Archivo_Abrir = Environment.GetCommandLineArgs(1)
            If Archivo_Abrir.EndsWith(".AF", StringComparison.OrdinalIgnoreCase) Then

                Abrir_Proyecto(Archivo_Abrir)
            End If
        Catch ex As Exception

        End Try

        ' The title reads Nombre_Proyecto after any command-line project has been opened, so it
        ' shows the opened project's name.
        Me.Text = "e-Flow: " & Proyecto.Nombre_Proyecto

        ' Cargado is set only after every child form exists and any command-line project is
        ' loaded.
        Cargado = True
        Cambiar_Marca()

        ' These three controls start from Activar_Boton_Ficom. Cambiar_Idioma and
        ' Principal_EnabledChanged later set them again from the brand setting.
        Button_Exporter_Ficom.Visible = Activar_Boton_Ficom
        ToolStripButton4.Visible = Activar_Boton_Ficom
        ToolStripSeparator9.Visible = Activar_Boton_Ficom

        Guardar_Proyecto_Texto()

    End Sub



    ''' <summary>
    ''' Sets the shared ValorIdioma first because each child Cambiar_Idioma reads it. The choice is
    ''' then stored in settings so the next start restores it.
    ''' </summary>
    Public Sub Cambiar_Idioma_Todo(ByVal ValorSeleccionado As Integer)

        ValorIdioma = ValorSeleccionado
        MiLocal.Cambiar_Idioma()
        MiSeleccion.Cambiar_Idioma()
        MisDatosLocal.Cambiar_Idioma()
        MiImpulsion.Cambiar_Idioma()
        Cambiar_Idioma()
        My.Settings.ValorIdiomaSetting = ValorIdioma
        MiRetorno.Cambiar_Idioma()
    End Sub
    ''' <summary>
    ''' Refreshes only this form's captions, each looked up by the current ValorIdioma. The caption
    ''' of Ver_local_Button also depends on whether the selector is open.
    ''' </summary>
    Public Overloads Sub Cambiar_Idioma()

        Parametros_ToolStripButton.Text = Parametros_Texto(ValorIdioma)

        'Cambiar el texto segun el idioma
        If Ver_Local_Abierto Then
            ' While the selector is open, the button offers to validate the choice. Otherwise it
            ' offers to open the selector, matching the toggle in Ver_Local.
            Ver_local_Button.Text = Validar_Local_Texto(ValorIdioma)
        Else
            Ver_local_Button.Text = Ver_Local_Texto(ValorIdioma)
        End If

        Barra_Imprimir.Text = Imprimir_Texto(ValorIdioma)
        ImpulsiónToolStripMenuItem.Text = Impulsion_Texto(ValorIdioma)
        RetornoToolStripMenuItem.Text = Retorno_Texto(ValorIdioma)
        Proyecto_ToolStripButton.Text = Titulo_Proyecto(ValorIdioma)
        ProyectoToolStripMenuItem.Text = TextoImprimirProyecto(ValorIdioma)
        EspecificacionesToolStripMenuItem.Text = TituloEspecificacion(ValorIdioma)
        ProyectoCompletoToolStripMenuItem.Text = TextoImprimirProyectoCompleto(ValorIdioma)
        NuevoToolStripMenuItem.Text = TextoNuevo(ValorIdioma)
        AbrirToolStripMenuItem.Text = TextoAbriro(ValorIdioma)
        GuardarToolStripMenuItem1.Text = TextoGuardar(ValorIdioma)
        GuardarComoToolStripMenuItem1.Text = TextoGuardarComo(ValorIdioma)
        VerProyectoToolStripMenuItem.Text = TextoProyecto(ValorIdioma)
        CambiarLocalToolStripMenuItem.Text = TextoCambiarLocal(ValorIdioma)

        Tab_Geometria.Text = Geometria_Texto(ValorIdioma)
        Tab_Impulsion.Text = Impulsion_Texto(ValorIdioma)
        Tab_Retorno.Text = Retorno_Texto(ValorIdioma)

        ' The export and mail buttons are shown only for one specific brand value of
        ' My.Settings.Marca.
        Button_Exporter_Ficom.Visible = My.Settings.Marca = "Daldera"
        ToolStripButton4.Visible = My.Settings.Marca = "Daldera"
        ToolStripSeparator9.Visible = My.Settings.Marca = "Daldera"

    End Sub

    ''' <summary>
    ''' Runs when the print drop-down is clicked, before its entries are used. Supply and return
    ''' entries are enabled only when the program is not protected and the current local has that
    ''' side active; project and specification entries depend on protection alone.
    ''' </summary>
    Private Sub Barra_Imprimir_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Barra_Imprimir.Click

        If My.Settings.Programa_Protegido = False Then
            ImpulsiónToolStripMenuItem.Enabled = Local_En_Curso.Impulsion_Activa
            RetornoToolStripMenuItem.Enabled = Local_En_Curso.Retorno_Activo
        Else
            ImpulsiónToolStripMenuItem.Enabled = False
            RetornoToolStripMenuItem.Enabled = False
        End If

        ProyectoToolStripMenuItem.Enabled = My.Settings.Programa_Protegido = False
        EspecificacionesToolStripMenuItem.Enabled = My.Settings.Programa_Protegido = False

        ' Both entries get the current local's name in parentheses, so the user can see which
        ' local will be printed.
        ImpulsiónToolStripMenuItem.Text = Impulsion_Texto(ValorIdioma) & " (" & Local_En_Curso.Nombre_Local & ")"
        RetornoToolStripMenuItem.Text = Retorno_Texto(ValorIdioma) & " (" & Local_En_Curso.Nombre_Local & ")"

        If My.Settings.Programa_Protegido = True Then
            MsgBox(Mensaje_Protegido(ValorIdioma))
        End If

    End Sub

    ''' <summary>
    ''' Prints the supply side of the current local.
    ''' </summary>
    Private Sub NormalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImpulsiónToolStripMenuItem.Click
        ImprimirLocalEncurso(True)
    End Sub

    ''' <summary>
    ''' Impulsion True prints the supply side and False the return side. The table is cleared and
    ''' refilled on one open connection. Imprimir_Local receives the zone whose Id_Zona equals
    ''' Seleccion.Id_Zona; First throws when no zone matches, before the connection is closed.
    ''' </summary>
    Private Sub ImprimirLocalEncurso(ByVal Impulsion As Boolean)

        'Borrar contenido de impresion
        Dim sqlDelete As String = "DELETE * FROM Tabla_Resultados"
        Dim cmdDelete As New OleDbCommand(sqlDelete, dBConnection)

        dBConnection.Open()
        cmdDelete.ExecuteNonQuery()

        'Actualizar Informacion
        Dim cmdImprimir As OleDbCommand = Imprimir_Local(Proyecto.Lista_Zonas.First(Function(Z) Z.Id_Zona = Proyecto.Seleccion.Id_Zona), Local_En_Curso, Impulsion)
        ' The command built by Imprimir_Local runs after the DELETE, so Tabla_Resultados holds
        ' only this local's rows when the report loads.
        cmdImprimir.ExecuteNonQuery()

        dBConnection.Close()

        ' All three print commands open the same report form; only the two LoadOrders arguments
        ' differ.
        Dim myform As New Imprimir_All
        myform.LoadOrders(0, 0)
        myform.Visible = True
    End Sub

    Private Sub RetornoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RetornoToolStripMenuItem.Click
        ImprimirLocalEncurso(False)

    End Sub

    ''' <summary>
    ''' Project print. Actualizar_Tabla_Access runs first, and only after it is Tabla_Resultados
    ''' emptied and the report opened.
    ''' </summary>
    Private Sub ProyectoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProyectoToolStripMenuItem.Click

        'Actualizar Informacion
        Actualizar_Tabla_Access()

        'Borrar contenido de impresion
        Dim sqlDelete As String = "DELETE * FROM Tabla_Resultados"
        Dim cmdDelete As New OleDbCommand(sqlDelete, dBConnection)
        dBConnection.Open()
        cmdDelete.ExecuteNonQuery()

        dBConnection.Close()

        Dim myform As New Imprimir_All
        myform.LoadOrders(-1, 0)
        myform.Visible = True

    End Sub

    ''' <summary>
    ''' Specification print. Same order as the project print, but with the specification update and
    ''' different LoadOrders arguments.
    ''' </summary>
    Private Sub EspecificacionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EspecificacionesToolStripMenuItem.Click

        'Actualizar Informacion
        Actualizar_Tabla_Access_Especificacion()

        'Borrar contenido de impresion
        Dim sqlDelete As String = "DELETE * FROM Tabla_Resultados"
        Dim cmdDelete As New OleDbCommand(sqlDelete, dBConnection)
        dBConnection.Open()
        cmdDelete.ExecuteNonQuery()

        dBConnection.Close()

        Dim myform As New Imprimir_All
        myform.LoadOrders(0, -1)
        myform.Visible = True

    End Sub

    Private Sub ProyectoCompletoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProyectoCompletoToolStripMenuItem.Click

        ' Disposes the default instance of Form_Print, then shows a freshly built instance.
        Form_Print.Dispose()
        Dim Impresion_tot As Form_Print = New Form_Print
        Impresion_tot.Visible = True

    End Sub


    ''' <summary>
    ''' The toolbar button and the menu entry share this handler.
    ''' </summary>
    Private Sub SaveToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click, GuardarToolStripMenuItem1.Click
        Guardar()
    End Sub

    Private Sub GuardarComoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuardarComoToolStripMenuItem1.Click
        Guardar_Como()
    End Sub

    ''' <summary>
    ''' A project never saved goes through the Save As dialog; a saved one is written back to its
    ''' current file by Guardar_Proyecto.
    ''' </summary>
    Private Sub Guardar()
        If Proyecto.Proyecto_Guardado = False Then
            Guardar_Como()
        Else
            Guardar_Proyecto()
        End If

    End Sub

    ''' <summary>
    ''' Only sets up and shows the dialog; the save itself happens in Guardar_Dialog_FileOk. The
    ''' proposed file name falls back to the project name when no file name is stored yet.
    ''' </summary>
    Private Sub Guardar_Como()
        'namas eso mismma pero con un dialog que salga primero

        If Proyecto.Nombre_Guardado = "" Then
            Proyecto.Nombre_Guardado = Proyecto.Nombre_Proyecto
        End If

        Guardar_Dialog.FileName = Proyecto.Nombre_Guardado
        Guardar_Dialog.Filter = "Airflow Project (*.AF)|*.AF"

        Guardar_Dialog.InitialDirectory = Proyecto.Directorio_Trabajo
        ' If the user cancels, FileOk is not raised and Proyecto_Guardado keeps its old value.
        ' Pregunta_Guardar reads that value to treat a cancelled save as Cancel.
        Guardar_Dialog.ShowDialog()

    End Sub

    ''' <summary>
    ''' Splits the chosen path into folder and file name and stores both before Guardar_Proyecto
    ''' runs, so the save writes to the chosen place.
    ''' </summary>
    Private Sub Guardar_Dialog_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Guardar_Dialog.FileOk
        Proyecto.Directorio_Trabajo = Directorio(Guardar_Dialog.FileName)
        Proyecto.Nombre_Guardado = Nombre_Archivo(Guardar_Dialog.FileName)
        Guardar_Proyecto()

    End Sub

    ''' <summary>
    ''' With unsaved changes the user is asked first, and the dialog opens only if they did not
    ''' cancel. Without changes, the stream of an already saved project is closed before the dialog
    ''' opens.
    ''' </summary>
    Private Sub OpenToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbrirToolStripMenuItem.Click, ToolStripButton1.Click

        If Detectar_Cambio() Then

            If Pregunta_Guardar() Then
                Abrir_Dialog.InitialDirectory = Proyecto.Directorio_Trabajo
                Abrir_Dialog.Filter = "Airflow Project (*.AF)|*.AF"
                Abrir_Dialog.ShowDialog()
            End If
        Else
            If Proyecto.Proyecto_Guardado Then
                Stream_Proyecto.Close()
            End If
            Abrir_Dialog.InitialDirectory = Proyecto.Directorio_Trabajo
            Abrir_Dialog.Filter = "Airflow Project (*.AF)|*.AF"
            Abrir_Dialog.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Loading happens here, after the user confirms a file in the dialog.
    ''' </summary>
    Private Sub Abrir_Dialog_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Abrir_Dialog.FileOk
        Abrir_Proyecto(Abrir_Dialog.FileName)
    End Sub

    ''' <summary>
    ''' Same prompt and stream handling as opening, except that Abrir_Proyecto is called with an
    ''' empty path and no file dialog is shown.
    ''' </summary>
    Private Sub NewToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click, NuevoToolStripMenuItem.Click
        If Detectar_Cambio() Then
            If Pregunta_Guardar() Then
                Abrir_Proyecto("")
            End If
        Else
            If Proyecto.Proyecto_Guardado Then
                Stream_Proyecto.Close()
            End If
            Abrir_Proyecto("")
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the caller may go on (Yes or No) and False on Cancel. Yes saves first,
    ''' then closes the project stream; a Save As cancelled there counts as Cancel.
    ''' </summary>
    Private Function Pregunta_Guardar() As Boolean
        Select Case MsgBox(Aviso_Guardar(ValorIdioma), MsgBoxStyle.YesNoCancel)
            Case MsgBoxResult.Yes
                Guardar()
                Pregunta_Guardar = Proyecto.Proyecto_Guardado
                If Pregunta_Guardar Then Stream_Proyecto.Close()
            Case MsgBoxResult.Cancel
                Pregunta_Guardar = False
            Case MsgBoxResult.No
                Pregunta_Guardar = True
                If Proyecto.Proyecto_Guardado Then
                    Stream_Proyecto.Close()
                End If
        End Select
    End Function

    ''' <summary>
    ''' Disabling this form keeps input on Form_Proyecto. Each change of Enabled also runs
    ''' Principal_EnabledChanged.
    ''' </summary>
    Private Sub Proyecto_ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerProyectoToolStripMenuItem.Click
        MiProyecto = New Form_Proyecto
        MiProyecto.Visible = True
        Me.Enabled = False
    End Sub

    Public Sub Ver_Local_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambiarLocalToolStripMenuItem.Click, Ver_local_Button.Click
        Ver_Local()
    End Sub

    ''' <summary>
    ''' Toggles between two views: the selector, with the splitter growing to 360, and the local,
    ''' with it shrinking back to 30. Selecciona_Local_Visible is flipped at the end, so the next
    ''' call takes the other branch.
    ''' </summary>
    Public Sub Ver_Local()

        'Controlar que hay local seleccionado
        If Proyecto.Seleccion.Zona_Seleccionada = True Then
            ' When a zone rather than a local is selected, a local must become current before the
            ' subforms can use Local_En_Curso.
            Dim Id_Zona As Integer = 0
            Local_En_Curso = Nothing
            ' Picks the first local of the first zone that has any. Id_Zona is advanced once more
            ' after the match, hence the -1 below. For example, if zone 0 is empty and zone 1 has
            ' locals, the loop ends with Id_Zona = 2 and the selection stores the Id of zone 1. If no
            ' zone has a local, Item runs past the end of the list and throws.
            Do While Local_En_Curso Is Nothing
                If Proyecto.Lista_Zonas.Item(Id_Zona).Listado_Locales.Count > 0 Then
                    Local_En_Curso = Proyecto.Lista_Zonas.Item(Id_Zona).Listado_Locales.First
                End If
                Id_Zona = Id_Zona + 1
            Loop
            With Proyecto.Seleccion
                .Zona_Seleccionada = False
                .Id_Zona = Proyecto.Lista_Zonas.Item(Id_Zona - 1).Id_Zona
                .Id_Local = Local_En_Curso.Id_Local
            End With
            Label_Local.Text = Local_En_Curso.Nombre_Local
        End If

        If Proyecto.Selecciona_Local_Visible = False Then

            ' While the selector is shown, the geometry panel and Panel_Local take no input.
            ' Drawing stays off until the timer reaches its target and clears Desactivar_Dibujo.
            SplitContainer2.Panel2.Enabled = False
            Panel_Local.Enabled = False

            ' Esperar a que termine el Dibujo
            Desactivar_Dibujo = True

            ' From the collapsed distance of 30, the splitter grows by Paso_Animacion per tick up
            ' to 360.
            Animacion_Local(360, True)

            Ver_Local_Abierto = True
            
        Else
            ' The subforms are loaded with the chosen local before their panels are enabled again.
            Actualizar_SubFormularios()
            SplitContainer2.Panel2.Enabled = True
            Panel_Local.Enabled = True

            Desactivar_Dibujo = True

            Animacion_Local(30, False)
            Ver_Local_Abierto = False

            SplitContainer2.Panel2.Enabled = True
            Panel_Local.Enabled = True

            ' Draws once right away; the timer draws again when the shrink animation ends.
            MiLocal.Dibujar()
        End If

        ' The flag flips after either branch, so the next call takes the other branch.
        Proyecto.Selecciona_Local_Visible = Not (Proyecto.Selecciona_Local_Visible)

        If Ver_Local_Abierto Then
            Ver_local_Button.Text = Validar_Local_Texto(ValorIdioma)
        Else
            Ver_local_Button.Text = Ver_Local_Texto(ValorIdioma)
        End If

    End Sub

    ''' <summary>
    ''' Only records the target and direction and starts the timer; Timer_Animacion_Tick moves the
    ''' splitter.
    ''' </summary>
    Private Sub Animacion_Local(ByVal Target As Integer, ByVal Crecer As Boolean)
        Contador_Animacion = 0
        Target_Animacion = Target
        Crecer_Animacion = Crecer
        Timer_Animacion.Enabled = True
    End Sub

    Private Sub Timer_Animacion_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Animacion.Tick

        ' Example growing from 30 to 360 in steps of 30: after 11 ticks the distance is 360. The
        ' next tick snaps it to exactly 360, stops the timer, re-enables drawing and starts the
        ' selector. From 50 the steps overshoot to 380, and that tick then snaps the distance back
        ' to 360.
        If Crecer_Animacion Then
            If SplitContainer2.SplitterDistance < Target_Animacion Then
                SplitContainer2.SplitterDistance = SplitContainer2.SplitterDistance + Paso_Animacion
            Else
                SplitContainer2.SplitterDistance = Target_Animacion
                Timer_Animacion.Enabled = False

                Desactivar_Dibujo = False
                MiSeleccion.Seleccion_Inical()

            End If
        Else
            ' Shrinking mirrors growing. At the end the geometry is drawn again, since drawing was
            ' off during the animation.
            If SplitContainer2.SplitterDistance > Target_Animacion Then
                SplitContainer2.SplitterDistance = SplitContainer2.SplitterDistance - Paso_Animacion
            Else
                SplitContainer2.SplitterDistance = Target_Animacion

                Desactivar_Dibujo = False
                Timer_Animacion.Enabled = False

                MiLocal.Dibujar()

            End If

        End If
        ' SplitContainer3 is set back to 30 on every tick, the same value it gets on load.
        SplitContainer3.SplitterDistance = 30

    End Sub

    ' Actualizar formularios
    Public Sub Actualizar_SubFormularios()

        If Local_En_Curso.Impulsion_Activa Then

            Plantilla_Impulsion = Local_En_Curso.Plantilla_Impulsion_Local
            Parametros_Impulsion = Local_En_Curso.Parametros_Impulsion_Local
            Resultados_Impulsion = Local_En_Curso.Resultados_Impulsion_Local

            ' Only the supply side runs these two steps, after its globals have been set.
            Inicializar_Venas()
            Calcular_Venas()

        Else
            Plantilla_Impulsion = Nothing
            Parametros_Impulsion = Nothing
            Resultados_Impulsion = Nothing
        End If

        If Local_En_Curso.Retorno_Activo Then

            Plantilla_Retorno = Local_En_Curso.Plantilla_Retorno_Local
            Parametros_Retorno = Local_En_Curso.Parametros_Retorno_Local
            Resultados_Retorno = Local_En_Curso.Resultados_Retorno_Local

        Else
            Plantilla_Retorno = Nothing
            Parametros_Retorno = Nothing
            Resultados_Retorno = Nothing
        End If

        ' Assigning a different SelectedIndex raises SelectedIndexChanged, which calls
        ' Actualizar_Tab. When the index is already right no event fires, so it is called
        ' directly. Either way the tab is refreshed once.
        If Tab_Local.SelectedIndex = Local_En_Curso.Vista_En_Curso Then
            Actualizar_Tab()
        Else
            Tab_Local.SelectedIndex = (Local_En_Curso.Vista_En_Curso)
        End If

        ' Carga de imagenes
        ' Impulsion
        If Local_En_Curso.Impulsion_Activa Then
            ' Images are painted after the tab refresh, and only for the sides that are active.
            MiImpulsion.Pintar_Imagen()
        End If

        ' Retorno
        If Local_En_Curso.Retorno_Activo Then
            MiRetorno.Pintar_Imagen()
        End If

    End Sub

    Private Sub Tab_Local_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tab_Local.SelectedIndexChanged
        Actualizar_Tab()
    End Sub

    ''' <summary>
    ''' While True, tab changes neither store the view in the local nor refresh any form.
    ''' </summary>
    Private Desactivar_Tab As Boolean = False

    Public Sub Actualizar_Tab()

        If Desactivar_Tab = False Then
            ' The tab is remembered per local, so Actualizar_SubFormularios reopens the same tab
            ' for that local later.
            Local_En_Curso.Vista_En_Curso = Tab_Local.SelectedIndex

            ' The geometry panel is hidden on the return tab (index 2) and shown on the other two.
            SplitContainer2.Panel2.Visible = Not (Tab_Local.SelectedIndex = 2)

            Select Case Tab_Local.SelectedIndex

                Case 0
                    MisDatosLocal.Actualizar_Formulario()
                Case 1
                    MiImpulsion.Actualizar_Formulario(False, False)
                Case 2
                    MiRetorno.Actualizar_Formulario(False)
            End Select

            ' The geometry form is refreshed after the tab's own form, whichever tab is selected.
            MiLocal.Actualizar_Formulario()

        End If


    End Sub

    ''' <summary>
    ''' Draws the geometry and the Lw curves only on the supply tab, only for a local with supply
    ''' active, and only when no splitter animation has drawing switched off.
    ''' </summary>
    Private Sub Panel_Local_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel_Local.Paint

        If Not (Desactivar_Dibujo) And Tab_Local.SelectedIndex = 1 And Local_En_Curso.Impulsion_Activa Then
            Dibujo_Geo(False, Local_En_Curso.BitMap_Geometria, False, True, False)
            MiImpulsion.Trazar_Lw_PorFreq(False)
        End If

    End Sub

    ''' <summary>
    ''' The save prompt is Yes/No with no Cancel, so closing always goes on. Each cleanup step has
    ''' its own Try, so one failure does not skip the others.
    ''' </summary>
    Private Sub Principal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Verificar que se ha guardado en el ultimo cambio
        If Detectar_Cambio() Then
            If MsgBox(Aviso_Guardar(ValorIdioma), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Guardar()
            End If
        End If

        'Borrar Directorio Temporal
        Try
            Limpiar_Carpeta_Temporal()
        Catch ex As Exception

        End Try

        'Borrar temporal Creado
        Dim Directorio As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        ' Per-user VirtualStore copy under LocalApplicationData. DeleteDirectory throws if the
        ' folder is missing, and the Catch below absorbs that.
        Dim Localizacion As String = Directorio + "\VirtualStore\Program Files (x86)\airflow"
        Try
            My.Computer.FileSystem.DeleteDirectory(Localizacion, FileIO.DeleteDirectoryOption.DeleteAllContents)
        Catch ex As Exception

        End Try


        Try
            dBConnection.Close()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Parametros_ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Parametros_ToolStripButton.Click

        ' Shown modeless, so this form stays usable while the parameters window is open.
        Dim Mi_Parametros As New Parametros
        Mi_Parametros.Show()

    End Sub

    Private Sub Proyecto_ToolStripButton_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Proyecto_ToolStripButton.DropDownClosed

        ' The geometry is redrawn whenever the project drop-down closes.
        MiLocal.Actualizar_Formulario()

    End Sub

    ''' <summary>
    ''' Two passes over every zone and local. The first lists active sides without defined articles
    ''' and notes whether any side has one. For example, local A with supply defined and return
    ''' undefined sets Algun_Articulo and adds "A - " plus the return caption, so the user is asked
    ''' whether to continue.
    ''' </summary>
    Private Sub Exporter_FICOM(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Exporter_Ficom.Click

        Dim Lista_Articulos_falta As String = ""
        Dim Algun_Articulo As Boolean = False
        For Each ZonaE In Proyecto.Lista_Zonas
            For Each LocalE In ZonaE.Listado_Locales
                With LocalE
                    If .Impulsion_Activa Then
                        If Not (.Parametros_Impulsion_Local.Articulo_Daldera_Definido) Then
                            ' IIf inserts vbCrLf only when the list already has text, so entries
                            ' are separated by line breaks with none before the first.
                            Lista_Articulos_falta = Lista_Articulos_falta & IIf(Not (Lista_Articulos_falta = ""), vbCrLf, "") & .Nombre_Local & " - " & Impulsion_Texto(ValorIdioma)
                        Else
                            Algun_Articulo = True
                        End If
                    End If
                    If .Retorno_Activo Then
                        If Not (.Parametros_Retorno_Local.Articulo_Daldera_Definido) Then
                            Lista_Articulos_falta = Lista_Articulos_falta & IIf(Not (Lista_Articulos_falta = ""), vbCrLf, "") & .Nombre_Local & " - " & Retorno_Texto(ValorIdioma)
                        Else
                            Algun_Articulo = True
                        End If
                    End If
                End With
            Next
        Next

        ' With no defined article anywhere the export stops, even when the missing list is not
        ' empty.
        If Algun_Articulo = False Then
            MsgBox("Le projet est actuellement vide")
            Exit Sub
        End If

        If Not (Lista_Articulos_falta = "") Then
            Dim myText As String = "Ci-dessous le ou les locaux pour lesquels les articles n'ont pas été définis:" & vbCrLf & Lista_Articulos_falta & vbCrLf & "Souhaitez-vous continuer?"
            If MsgBox(myText, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If


        ' Second pass: the lines are rebuilt from scratch, so an earlier export's text is not
        ' carried over.
        LineasExportFicom = ""
        For Each ZonaE In Proyecto.Lista_Zonas
            For Each LocalE In ZonaE.Listado_Locales
                With LocalE

                    If .Impulsion_Activa Then


                        If .Parametros_Impulsion_Local.Articulo_Daldera_Definido Then


                            ' An optional comment row comes before a local's articles. The zone
                            ' name and " / " appear only when Proyecto.Zonas_Activadas is set.
                            If My.Settings.Comentarios_Ficom Then

                                Dim Texto_Comentario As String = IIf(Proyecto.Zonas_Activadas, ZonaE.Nombre_Zona & " / ", "") & LocalE.Nombre_Local & " (" & Impulsion_Texto(My.Settings.ValorIdiomaSetting) & ")"

                                LineasExportFicom = LineasExportFicom & IIf(Not (LineasExportFicom = ""), vbCrLf, "") & "COMMENTAIRE" & "," & Chr(34) & Texto_Comentario & Chr(34) & "," & Chr(34) & "1" & Chr(34) & "," & Chr(34) & Chr(34)

                            End If


                            For Each ArticuloDaldera In .Parametros_Impulsion_Local.ListaArticulos
                                ' One row per article: code, empty quoted field, quoted quantity,
                                ' empty quoted field. For example, code X12 with quantity 3 gives
                                ' X12,"","3","".
                                LineasExportFicom = LineasExportFicom & IIf(Not (LineasExportFicom = ""), vbCrLf, "") & ArticuloDaldera.COD & "," & Chr(34) & Chr(34) & "," & Chr(34) & ArticuloDaldera.Cantidad & Chr(34) & "," & Chr(34) & Chr(34)
                            Next


                        End If
                    End If

                    ' The return side is handled like the supply side, and its rows follow the
                    ' supply rows of the same local.
                    If .Retorno_Activo Then
                        If .Parametros_Retorno_Local.Articulo_Daldera_Definido Then


                            If My.Settings.Comentarios_Ficom Then

                                Dim Texto_Comentario As String = IIf(Proyecto.Zonas_Activadas, ZonaE.Nombre_Zona & " / ", "") & LocalE.Nombre_Local & " (" & Retorno_Texto(My.Settings.ValorIdiomaSetting) & ")"

                                LineasExportFicom = LineasExportFicom & IIf(Not (LineasExportFicom = ""), vbCrLf, "") & Chr(34) & "COMMENTAIRE" & Chr(34) & "," & Chr(34) & Texto_Comentario & Chr(34) & "," & Chr(34) & "1" & Chr(34) & "," & Chr(34) & Chr(34)

                            End If

                            For Each ArticuloDaldera In .Parametros_Retorno_Local.ListaArticulos
                                LineasExportFicom = LineasExportFicom & IIf(Not (LineasExportFicom = ""), vbCrLf, "") & ArticuloDaldera.COD & "," & Chr(34) & Chr(34) & "," & Chr(34) & ArticuloDaldera.Cantidad & Chr(34) & "," & Chr(34) & Chr(34)
                            Next
                        End If
                    End If

                End With
            Next
        Next





        ' The default file name follows the same fallback as Guardar_Como.
        If Proyecto.Nombre_Guardado = "" Then
            Proyecto.Nombre_Guardado = Proyecto.Nombre_Proyecto
        End If

        ExportFicom_Dialog.FileName = Proyecto.Nombre_Guardado
        ExportFicom_Dialog.Filter = "FICOM Export (*.CSV)|*.CSV"

        ExportFicom_Dialog.InitialDirectory = Proyecto.Directorio_Trabajo
        ' The file is written only in ExportFicom_Dialog_FileOk; cancelling the dialog writes
        ' nothing.
        ExportFicom_Dialog.ShowDialog()


    End Sub
    Private Sub ExportFicom_Dialog_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ExportFicom_Dialog.FileOk

        ' File.Create empties an existing file or makes a new one. AppendAllText therefore leaves
        ' only the new lines; without this step they would follow any old content.
        Dim SETUP_Path As Stream = File.Create(ExportFicom_Dialog.FileName)
        SETUP_Path.Close()
        File.AppendAllText(ExportFicom_Dialog.FileName, LineasExportFicom)


    End Sub

    ''' <summary>
    ''' Runs each time Enabled changes, e.g. when Form_Proyecto disables this form, and sets button
    ''' visibility from the brand setting again.
    ''' </summary>
    Private Sub Principal_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
        Button_Exporter_Ficom.Visible = My.Settings.Marca = "Daldera"
        ToolStripButton4.Visible = My.Settings.Marca = "Daldera"
        ToolStripSeparator9.Visible = My.Settings.Marca = "Daldera"

        ' The Excel export is visible only for another specific brand value.
        Export_FG.Visible = My.Settings.Marca = "CaltaLio"
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Opens the default mail client through a mailto URI with a preset subject.
        System.Diagnostics.Process.Start("mailto:soporte@errores.example?subject=Erreur/commentaire e-Flow")
    End Sub

    ''' <summary>
    ''' Checks articles the same way as Exporter_FICOM, then fills a new Excel workbook and shows it
    ''' to the user. The workbook is not saved to disk here.
    ''' </summary>
    Private Sub Export_FG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Export_FG.Click
        Dim Lista_Articulos_falta As String = ""
        Dim Algun_Articulo As Boolean = False
        For Each ZonaE In Proyecto.Lista_Zonas
            For Each LocalE In ZonaE.Listado_Locales
                With LocalE
                    If .Impulsion_Activa Then
                        If Not (.Parametros_Impulsion_Local.Articulo_Daldera_Definido) Then
                            Lista_Articulos_falta = Lista_Articulos_falta & IIf(Not (Lista_Articulos_falta = ""), vbCrLf, "") & .Nombre_Local & " - " & Impulsion_Texto(ValorIdioma)
                        Else
                            Algun_Articulo = True
                        End If
                    End If
                    If .Retorno_Activo Then
                        If Not (.Parametros_Retorno_Local.Articulo_Daldera_Definido) Then
                            Lista_Articulos_falta = Lista_Articulos_falta & IIf(Not (Lista_Articulos_falta = ""), vbCrLf, "") & .Nombre_Local & " - " & Retorno_Texto(ValorIdioma)
                        Else
                            Algun_Articulo = True
                        End If
                    End If
                End With
            Next
        Next

        If Algun_Articulo = False Then
            MsgBox("Le projet est actuellement vide")
            Exit Sub
        End If

        If Not (Lista_Articulos_falta = "") Then
            Dim myText As String = "Ci-dessous le ou les locaux pour lesquels les articles n'ont pas été définis:" & vbCrLf & Lista_Articulos_falta & vbCrLf & "Souhaitez-vous continuer?"
            If MsgBox(myText, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        ' Wait cursor while Excel starts and the cells are filled; it is restored only after the
        ' loop.
        Me.Cursor = Cursors.WaitCursor
       
        ' Create the Excel Application object
        Dim excelApp As New Excel.Application

        ' Create new Excel Workbook
        Dim excelBook As Excel.Workbook = excelApp.Workbooks.Add()

        ' Create new Excel Worksheet
        Dim excelWorksheet As Excel.Worksheet = CType(excelBook.Worksheets(1), Excel.Worksheet)

        excelWorksheet.Visible = True
        excelWorksheet.Activate()

        ' Row 1 is the header.
        excelWorksheet.Range("A1:F1").Cells.Interior.Color = RGB(191, 191, 191)
        excelWorksheet.Range("A1:F1").Font.Size = 12


        excelWorksheet.Range("A1").Value = “Quantité”
        excelWorksheet.Range("B1").Value = “Référence”
        ' Format "0" shows reference codes in column B as whole numbers.
        excelWorksheet.Range("B:B").Cells.NumberFormat = "0"
        excelWorksheet.Range("C1").Value = “Description_1”
        excelWorksheet.Range("D1").Value = “Description_2”

        ' Price columns E (unit) and F (total) are written only when PreciosSIG is set; otherwise
        ' header shading covers A to D.
        If My.Settings.PreciosSIG Then
            excelWorksheet.Range("A1:F1").Cells.Interior.Color = RGB(191, 191, 191)
            excelWorksheet.Range("A1:F1").Font.Size = 12

            excelWorksheet.Range("E1").Value = “P.U.”
            excelWorksheet.Range("F1").Value = “P.T.”

        Else
            excelWorksheet.Range("A1:D1").Cells.Interior.Color = RGB(191, 191, 191)
            excelWorksheet.Range("A1:D1").Font.Size = 12

        End If

        ' Data starts on row 2, below the header. Every comment row or article row advances Index
        ' by one.
        Dim Index As Integer = 2

        LineasExportFicom = ""
        For Each ZonaE In Proyecto.Lista_Zonas
            For Each LocalE In ZonaE.Listado_Locales
                With LocalE

                    If .Impulsion_Activa Then


                        If .Parametros_Impulsion_Local.Articulo_Daldera_Definido Then


                            If My.Settings.Comentarios_Ficom Then
                                Dim Texto_Comentario As String = IIf(Proyecto.Zonas_Activadas, ZonaE.Nombre_Zona & " / ", "") & LocalE.Nombre_Local & " (" & Impulsion_Texto(My.Settings.ValorIdiomaSetting) & ")"

                                ' The comment row is merged across all used columns, e.g. A5:F5
                                ' with prices or A5:D5 without.
                                excelWorksheet.Range(“A” & Index & IIf(My.Settings.PreciosSIG, ":F", ":D") & Index).Merge()

                                excelWorksheet.Range(“A” & Index & IIf(My.Settings.PreciosSIG, ":F", ":D") & Index).Cells.Interior.Color = RGB(242, 242, 242) ' gris claro.

                                excelWorksheet.Cells(Index, “A”) = Texto_Comentario
                                Index = Index + 1
                            End If


                            For Each ArticuloDaldera In .Parametros_Impulsion_Local.ListaArticulos

                                ' Columns: A quantity, B code, C and D the two descriptions.
                                excelWorksheet.Cells(Index, “A”) = ArticuloDaldera.Cantidad

                                excelWorksheet.Cells(Index, “B”) = ArticuloDaldera.COD


                                excelWorksheet.Cells(Index, “C”) = ArticuloDaldera.DESC1
                                excelWorksheet.Cells(Index, “D”) = ArticuloDaldera.DESC2

                                If My.Settings.PreciosSIG Then
                                    excelWorksheet.Cells(Index, “E”) = ArticuloDaldera.PU
                                    ' A unit price of "-" leaves the total blank. Otherwise F is
                                    ' PU times Cantidad, e.g. 12.5 and 4 give 50.
                                    If Not (ArticuloDaldera.PU = "-") Then
                                        excelWorksheet.Cells(Index, “F”) = ArticuloDaldera.PU * ArticuloDaldera.Cantidad
                                    End If
                                End If

                                Index = Index + 1
                            Next

                        End If

                    End If

                    ' The return side uses the same row layout as the supply side.
                    If .Retorno_Activo Then
                        If .Parametros_Retorno_Local.Articulo_Daldera_Definido Then


                            If My.Settings.Comentarios_Ficom Then

                                Dim Texto_Comentario As String = IIf(Proyecto.Zonas_Activadas, ZonaE.Nombre_Zona & " / ", "") & LocalE.Nombre_Local & " (" & Retorno_Texto(My.Settings.ValorIdiomaSetting) & ")"

                                excelWorksheet.Range(“A” & Index & IIf(My.Settings.PreciosSIG, ":F", ":D") & Index).Merge()

                                excelWorksheet.Range(“A” & Index & IIf(My.Settings.PreciosSIG, ":F", ":D") & Index).Cells.Interior.Color = RGB(242, 242, 242) ' gris claro.

                                excelWorksheet.Cells(Index, “A”) = Texto_Comentario
                                Index = Index + 1
                            End If

                            For Each ArticuloDaldera In .Parametros_Retorno_Local.ListaArticulos

                                excelWorksheet.Cells(Index, “A”) = ArticuloDaldera.Cantidad
                                excelWorksheet.Cells(Index, “B”) = ArticuloDaldera.COD
                                excelWorksheet.Cells(Index, “C”) = ArticuloDaldera.DESC1
                                excelWorksheet.Cells(Index, “D”) = ArticuloDaldera.DESC2

                                If My.Settings.PreciosSIG Then
                                    excelWorksheet.Cells(Index, “E”) = ArticuloDaldera.PU
                                    If Not (ArticuloDaldera.PU = "-") Then
                                        excelWorksheet.Cells(Index, “F”) = ArticuloDaldera.PU * ArticuloDaldera.Cantidad
                                    End If
                                End If
                                Index = Index + 1
                            Next

                        End If

                    End If
                End With
            Next
        Next

        ' Columns are fitted once all rows are in. Excel is made visible only at the end, so the
        ' user sees the finished sheet.
        excelWorksheet.Range(“A:F”).Columns.AutoFit()
        excelApp.Visible = True

        Me.Cursor = Cursors.Default

    End Sub


End Class
