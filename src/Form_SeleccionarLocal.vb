''' <summary>
''' Shows the project's zones and locals in TreeView1 and edits them. It can add, delete, cut, copy,
''' paste, rename and move items up or down, and it can switch zones on or off. Each node's key is
''' the Id of its zone or local, and the lookup helpers at the end map between Proyecto.Seleccion,
''' the Lista_Zonas/Listado_Locales lists and the nodes. Structural edits change the lists first and
''' then mirror the change on the nodes. Selecting a node feeds back into Proyecto.Seleccion through
''' AfterSelect and Actualizar_Seleccion, except while Reconstruyendo is set. Renames are finished
''' on TimerRename's first tick, and most actions end with Actualizar_Proyecto to refresh the
''' project table.
''' </summary>
Public Class Form_SeleccionarLocal
    ''' <summary>
    ''' Label text saved when a rename starts; the rename tick writes it back if the edited name
    ''' comes out empty.
    ''' </summary>
    Dim Memoria_Texto As String = ""
    ''' <summary>
    ''' Counts TimerRename ticks so that only the first tick after a label edit applies the rename.
    ''' </summary>
    Dim Contador_Rename As Integer
    ''' <summary>
    ''' Paste holders. Copiar stores the live project objects here, not copies, so a paste builds
    ''' its new item from the object as it is at paste time. After a cut, the removed object is
    ''' still held and can be pasted.
    ''' </summary>
    Dim Portapapeles_Zonas As Estructura_Zona
    Dim Portapapeles_Local As Estructura_Local
    ''' <summary>
    ''' Copy of the selection taken when a label edit ends, so the timer renames the item that was
    ''' edited even if the selection moves before it ticks.
    ''' </summary>
    Dim Seleccion_Renombrar As Estructura_Seleccion = Nothing
    ' True while Actualizar_TreeView rebuilds the tree. Mono moves the selection as the old nodes
    ' are cleared; that AfterSelect must not change Proyecto.Seleccion, which Seleccion_Inical
    ' restores next.
    Dim Reconstruyendo As Boolean

    ''' <summary>
    ''' The order matters: the tree must be built before Seleccion_Inical can find the saved node,
    ''' and the context menu reuses toolbar images, so both strips must already exist.
    ''' </summary>
    Private Sub Seleccionar_local_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dock = DockStyle.Fill

        'COLOCO LOS CHECKBOX según si están activadas ZONAS o no: 
        SinZonas_ToolStrip.Checked = Not Proyecto.Zonas_Activadas
        ConZonas_ToolStrip.Checked = Proyecto.Zonas_Activadas

        'Cargo el TreeView: 
        Actualizar_TreeView()

        'marco la selección inicial del Treeview en función de la cargada. 
        Seleccion_Inical()

        ' Copies the images of the items at positions 11, 12 and 13 from the toolbar to the
        ' context menu, so both strips must keep the same items at those positions.
        For i = 0 To 2
            ContextMenu.Items(11 + i).Image = Herramientas_ToolStrip.Items(11 + i).Image
        Next
        TreeView1.ContextMenuStrip = ContextMenu

        'Cambio el idoma
        Cambiar_Idioma()

        'Cambiar menús:
        If FormSeleccion_AbiertoEnProyecto = True Then
            ' Validating is offered only when the form is not opened from the project.
            Validar_ToolStrip.Visible = False
            Validar_ContextMenu.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Sets captions and tooltips from the language tables indexed by ValorIdioma. From Borrar on,
    ''' the toolbar buttons get only a tooltip, while the menu items get the caption.
    ''' </summary>
    Sub Cambiar_Idioma()
        Ver_ToolStrip.Text = TextoVer(ValorIdioma)
        Ver_ToolStrip.ToolTipText = TextoVer(ValorIdioma)
        Ver_ContextMenu.Text = TextoVer(ValorIdioma)
        SinZonas_ToolStrip.Text = TextoSinZonas(ValorIdioma)
        SinZonas_ToolStrip.ToolTipText = TextoSinZonas(ValorIdioma)
        SinZonas_ContextMenu.Text = TextoSinZonas(ValorIdioma)
        ConZonas_ToolStrip.Text = TextoConZonas(ValorIdioma)
        ConZonas_ToolStrip.ToolTipText = TextoConZonas(ValorIdioma)
        ConZonas_ContextMenu.Text = TextoConZonas(ValorIdioma)
        AddZona_ToolStrip.Text = TextoAddZona(ValorIdioma)
        AddZona_ToolStrip.ToolTipText = TextoAddZona(ValorIdioma)
        AddZona_ContextMenu.Text = TextoAddZona(ValorIdioma)
        AddLocal_ToolStrip.Text = TextoAddLocal(ValorIdioma)
        AddLocal_ToolStrip.ToolTipText = TextoAddLocal(ValorIdioma)
        AddLocal_ContextMenu.Text = TextoAddLocal(ValorIdioma)
        Borrar_ContextMenu.Text = TextoBorrar(ValorIdioma)
        Borrar_ToolStrip.ToolTipText = TextoBorrar(ValorIdioma)
        Borrar_ContextMenu.Text = TextoBorrar(ValorIdioma)
        Subir_ContextMenu.Text = TextoSubir(ValorIdioma)
        Subir_ToolStrip.ToolTipText = TextoSubir(ValorIdioma)
        Subir_ContextMenu.Text = TextoSubir(ValorIdioma)
        Bajar_ContextMenu.Text = TextoBajar(ValorIdioma)
        Bajar_ToolStrip.ToolTipText = TextoBajar(ValorIdioma)
        Bajar_ContextMenu.Text = TextoBajar(ValorIdioma)
        Renombrar_ContextMenu.Text = TextoRenombrar(ValorIdioma)
        Renombrar_ToolStrip.ToolTipText = TextoRenombrar(ValorIdioma)
        Renombrar_ContextMenu.Text = TextoRenombrar(ValorIdioma)
        Cortar_ContextMenu.Text = TextoCortar(ValorIdioma)
        Cortar_ToolStrip.ToolTipText = TextoCortar(ValorIdioma)
        Cortar_ContextMenu.Text = TextoCortar(ValorIdioma)
        Copiar_ContextMenu.Text = TextoCopiar(ValorIdioma)
        Copiar_ToolStrip.ToolTipText = TextoCopiar(ValorIdioma)
        Copiar_ContextMenu.Text = TextoCopiar(ValorIdioma)
        Pegar_ContextMenu.Text = TextoPegar(ValorIdioma)
        Pegar_ToolStrip.ToolTipText = TextoPegar(ValorIdioma)
        Pegar_ContextMenu.Text = TextoPegar(ValorIdioma)
        Validar_ContextMenu.Text = TextoValidar(ValorIdioma)
        Validar_ToolStrip.ToolTipText = TextoValidar(ValorIdioma)
        Validar_ContextMenu.Text = TextoValidar(ValorIdioma)

    End Sub
    ''' <summary>
    ''' Copies the tree's selected node into Proyecto.Seleccion and, when the node is a local, makes
    ''' it Local_En_Curso. Selecting a zone leaves the previous Local_En_Curso unchanged.
    ''' </summary>
    Sub Actualizar_Seleccion()
        'Esta función cambia en la estructura de proyecto la selección. 
        Dim Seleccion As Estructura_Seleccion = Proyecto.Seleccion
        ' With zones on, root nodes are zones and their children are locals. With zones off, every
        ' node is a local.
        If TreeView1.SelectedNode.Level = 0 And Proyecto.Zonas_Activadas = True Then
            'Si la nueva selección es una zona: 
            Seleccion.Zona_Seleccionada = True
            Seleccion.Id_Zona = TreeView1.SelectedNode.Name
        ElseIf Proyecto.Zonas_Activadas = True Then
            'Si la nueva selección es un local:
            Seleccion.Zona_Seleccionada = False
            Seleccion.Id_Zona = TreeView1.SelectedNode.Parent.Name
            Seleccion.Id_Local = TreeView1.SelectedNode.Name
            Local_En_Curso = Local_Con_Id(Seleccion.Id_Local)

            'Si no hay Zonas activadas: 
        Else
            Seleccion.Zona_Seleccionada = False
            ' With zones off, the zone is taken as the first one. SinZonas_Click merges every
            ' local into the first zone before it turns zones off.
            Seleccion.Id_Zona = Proyecto.Lista_Zonas(0).Id_Zona
            Seleccion.Id_Local = TreeView1.SelectedNode.Name
            Local_En_Curso = Local_Con_Id(Seleccion.Id_Local)
        End If
        Seleccion.Nombre_Seleccion = TreeView1.SelectedNode.Text
        ' The main form's label shows the selected name.
        Principal.Label_Local.Text = Seleccion.Nombre_Seleccion
        Seleccion = Nothing
        'Habilitar o deshabilitar la opción de añadir zonas: 
        AddZona_ContextMenu.Enabled = Proyecto.Zonas_Activadas
        AddZona_ToolStrip.Enabled = Proyecto.Zonas_Activadas
    End Sub
    ''' <summary>
    ''' Rebuilds every node from Proyecto. Each node gets its zone or local Id as its key, which the
    ''' lookup helpers find later with IndexOfKey.
    ''' </summary>
    Sub Actualizar_TreeView()
        Dim Pro As Estructura_Proyecto = Proyecto
        Reconstruyendo = True
        TreeView1.Nodes.Clear()

        If Pro.Zonas_Activadas = True Then
            'Añado Zonas
            For Each Z In Pro.Lista_Zonas
                TreeView1.Nodes.Add(Z.Id_Zona, Z.Nombre_Zona)
                'Añado locales
                For Each Lo In Z.Listado_Locales
                    ' The zone node just added is always the last root node, so its locals go
                    ' under it.
                    Dim I As Integer = TreeView1.Nodes.Count() - 1
                    TreeView1.Nodes(I).Nodes.Add(Lo.Id_Local, Lo.Nombre_Local)
                Next
            Next
        Else 'Añado los locales directamente. 
            For Each Z In Pro.Lista_Zonas
                For Each Lo In Z.Listado_Locales
                    ' With zones off, the locals of all zones become root nodes in list order.
                    TreeView1.Nodes.Add(Lo.Id_Local, Lo.Nombre_Local)
                Next
            Next
        End If
        ' Expansion waits until Cargado is set. Focus is left to Seleccion_Inical, which every caller
        ' runs next: a tree focused with no node selected selects its first node, and AfterSelect
        ' would then overwrite Proyecto.Seleccion before it is restored.
        If Cargado = True Then
            TreeView1.ExpandAll()
        End If
        Reconstruyendo = False
        Pro = Nothing
    End Sub
    ''' <summary>
    ''' Selects the node named by Proyecto.Seleccion and focuses the tree. Setting SelectedNode
    ''' raises AfterSelect with Reconstruyendo already cleared, so Proyecto.Seleccion is rewritten
    ''' from that node.
    ''' </summary>
    Sub Seleccion_Inical()
        Dim Seleccion As Estructura_Seleccion = Proyecto.Seleccion
        If Seleccion.Zona_Seleccionada = True Then
            ' Nodo_Zona_Id returns root node 0 when zones are off, so a zone selection saved while
            ' zones were on lands on the first node.
            TreeView1.SelectedNode = Nodo_Zona_Id(Seleccion.Id_Zona)
        Else
            TreeView1.SelectedNode = Nodo_Local_Id(Seleccion.Id_Local)
        End If
        TreeView1.Select()
        Seleccion = Nothing
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        If Not Reconstruyendo Then Actualizar_Seleccion()
    End Sub
    ''' <summary>
    ''' With more than one zone, asks before merging every local into the first zone and deleting
    ''' the other zones. Cancelling leaves zones on and nothing changed. With a single zone, the
    ''' mode switches without asking.
    ''' </summary>
    Private Sub SinZonas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SinZonas_ContextMenu.Click, SinZonas_ToolStrip.Click
        Dim Sigue As Boolean = True
        Dim Pro As Estructura_Proyecto = Proyecto
        If (Pro.Lista_Zonas.Count > 1) Then
            If MsgBox(MensajeAvisoZonas(ValorIdioma), MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                'OPCIÓN 1: PASAR TODOS LOS LOCALES AL INICIO, Y BORRAR EL RESTO DE ZONAS. 
                'Paso todos los locales a la primera zona: 
                Dim Id_Primero As Integer = Pro.Lista_Zonas.First().Id_Zona
                ' Zona_Primera is the first list element itself, so adding to its Listado_Locales
                ' changes the project directly.
                Dim Zona_Primera As Estructura_Zona = Pro.Lista_Zonas.First

                ' The first zone is skipped by its Id, so the list receiving locals is never the
                ' one being enumerated, which would otherwise fail.
                For Each Z In Pro.Lista_Zonas
                    If Z.Id_Zona <> Id_Primero Then
                        For Each Lo In Z.Listado_Locales
                            Zona_Primera.Listado_Locales.Add(Lo)
                        Next
                    End If
                Next

                'Ahora borro todas las demás zonas: 
                Dim mr As Integer = Pro.Lista_Zonas.Count() - 1
                ' Removes the last zone Count-1 times, leaving only the first; for example, 4
                ' zones gives mr = 3 and three removals.
                For I = 1 To mr
                    Pro.Lista_Zonas.Remove(Pro.Lista_Zonas.Last())
                Next

            Else
                Sigue = False
            End If
        End If
        Pro = Nothing
        If Sigue = True Then
            Proyecto.Zonas_Activadas = False
            ' Rebuild and then restore the selection, because the rebuild clears every node.
            Actualizar_TreeView()
            Seleccion_Inical()
            AddZona_ToolStrip.Enabled = False
            AddZona_ContextMenu.Enabled = False

            ConZonas_ToolStrip.Checked = False
            SinZonas_ToolStrip.Checked = True
        End If
        ' Runs even when the user cancelled.
        Actualizar_Proyecto()
    End Sub
    ''' <summary>
    ''' Turns zones on and rebuilds the tree. Each zone in Lista_Zonas, at least the first that held
    ''' every local, becomes a root node again.
    ''' </summary>
    Private Sub ConZonas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConZonas_ContextMenu.Click, ConZonas_ToolStrip.Click
        Proyecto.Zonas_Activadas = True
        ConZonas_ToolStrip.Checked = True
        SinZonas_ToolStrip.Checked = False
        AddZona_ToolStrip.Enabled = True
        AddZona_ContextMenu.Enabled = True
        Actualizar_TreeView()
        Seleccion_Inical()
        Actualizar_Proyecto()
    End Sub

    Private Sub AddZona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddZona_ToolStrip.Click, AddZona_ContextMenu.Click
        Anadir_Zona()
    End Sub
    ''' <summary>
    ''' Adds an empty zone, or with Pegar a zone built from Portapapeles_Zonas, to the list and the
    ''' tree, but only while zones are on. Otherwise it just refocuses the tree.
    ''' </summary>
    Sub Anadir_Zona(Optional ByVal Pegar As Boolean = False)
        If Proyecto.Zonas_Activadas = True Then
            Dim Zona As Estructura_Zona
            If Pegar = True Then 'Si selecciono la opción PEGAR: 
                Zona = New Estructura_Zona(Portapapeles_Zonas)
            Else 'Si selecciono añadir: 
                Zona = New Estructura_Zona(Nothing)
            End If
            Proyecto.Lista_Zonas.Add(Zona)

            'Ahora meto los nodos: 
            TreeView1.Nodes.Add(Zona.Id_Zona, Zona.Nombre_Zona)
            'y dentro los locales, si hubiera: 
            If Pegar = True Then
                ' Pasted locals get child nodes under the new zone and temporary bitmaps for the
                ' previews.
                For Each Lo In Zona.Listado_Locales
                    Nodo_Zona_Id(Zona.Id_Zona).Nodes.Add(Lo.Id_Local, Lo.Nombre_Local)
                    Crear_BMP_Temporal(Lo) 'Necesario para los previsualizaciones en el visualizador. 
                Next
            End If

            Actualizar_Proyecto()

            ' Selecting the new node raises AfterSelect, which makes it the project's selection.
            TreeView1.SelectedNode = Nodo_Zona_Id(Zona.Id_Zona)
            TreeView1.SelectedNode.Expand()
        End If
        TreeView1.Select()
    End Sub

    Private Sub AddLocal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddLocal_ContextMenu.Click, AddLocal_ToolStrip.Click
        Anadir_Local()
    End Sub
    ''' <summary>
    ''' Adds the new local to the zone named by Proyecto.Seleccion.Id_Zona. That is the selected
    ''' zone, the parent of the selected local, or the first zone when zones are off.
    ''' </summary>
    Sub Anadir_Local(Optional ByVal Pegar As Boolean = False)
        Dim Local As Estructura_Local
        If Pegar = True Then
            Local = New Estructura_Local(Portapapeles_Local)
            Crear_BMP_Temporal(Local) 'Necesario para los previsualizaciones en el visualizador. 
        Else
            Local = New Estructura_Local(Nothing)
        End If
        Zona_Con_Id(Proyecto.Seleccion.Id_Zona).Listado_Locales.Add(Local)

        'Ahora meto el nodo: 
        If Proyecto.Zonas_Activadas = True Then
            ' Nodo_Zona_Seleccionada finds the parent node from Proyecto.Seleccion, which still
            ' names the zone at this point.
            Nodo_Zona_Seleccionada.Expand()
            Nodo_Zona_Seleccionada.Nodes.Add(Local.Id_Local, Local.Nombre_Local)
        Else
            TreeView1.Nodes.Add(Local.Id_Local, Local.Nombre_Local)
        End If

        Actualizar_Proyecto()
        ' Selecting the new node raises AfterSelect, which moves Proyecto.Seleccion to the new
        ' local.
        TreeView1.SelectedNode = Nodo_Local_Id(Local.Id_Local)
        TreeView1.Select()

    End Sub

    ''' <summary>
    ''' Deletes the selected zone or local from the lists and the tree, asking first unless
    ''' Mensaje_Aviso is False. This path never removes the last zone, a zone holding every local,
    ''' or the last local; in those cases it does nothing.
    ''' </summary>
    Private Sub Eliminar(Optional ByVal Mensaje_Aviso As Boolean = True)

        'PASO 1: ELIMINAR EN MEMORIA
        'Esta función elimina el local o zona seleccionada. 
        Dim Seleccion As Estructura_Seleccion = Proyecto.Seleccion
        'Elimino en memoria. Las variables deben ser 4 idiomas:
        Dim ConfirmacionES(3) As String
        ConfirmacionES(0) = "Confirma que quiere eliminar: "
        ConfirmacionES(1) = "Confirmez que vous souhaitez éliminer: "
        ConfirmacionES(2) = "Please confirm you want to delete : "
        ConfirmacionES(3) = "Bevestig dat u wilt verwijderen: "

        If Seleccion.Zona_Seleccionada = True Then
            Dim Locales_Zona As Integer = Zona_Con_Id(Seleccion.Id_Zona).Listado_Locales.Count
            ' Example with zone A holding 2 locals and zone B holding 0: deleting A gives 2 < 2,
            ' which is false and not empty, so it is refused; deleting B is allowed because it is
            ' empty.
            If Proyecto.Lista_Zonas.Count > 1 And (Locales_Zona = 0 Or Locales_Zona < Proyecto.Lista_Zonas.Sum(Function(Zn) Zn.Listado_Locales.Count)) Then
                If Mensaje_Aviso = True Then
                    If MsgBox(ConfirmacionES(ValorIdioma) & Zona_Con_Id(Seleccion.Id_Zona).Nombre_Zona, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Proyecto.Lista_Zonas.Remove(Zona_Con_Id(Seleccion.Id_Zona))
                        Nodo_Zona_Seleccionada.Remove()
                    End If
                Else
                    Proyecto.Lista_Zonas.Remove(Zona_Con_Id(Seleccion.Id_Zona))
                    Nodo_Zona_Seleccionada.Remove()
                End If
                ' Mono selects no node when the removed one was the last; the last node left is
                ' taken then, here and for a local below.
                If TreeView1.SelectedNode Is Nothing Then TreeView1.SelectedNode = TreeView1.Nodes(TreeView1.Nodes.Count - 1)
                ' Nodo_Zona_Seleccionada reads Proyecto.Seleccion, which AfterSelect keeps in step
                ' with the tree's current node; that zone's node is then selected and focused.
                TreeView1.SelectedNode = Nodo_Zona_Seleccionada()
                TreeView1.Select()
            End If
        Else
            ' Counts locals across all zones, since the last local of the whole project must stay.
            Dim Contador As Integer = 0
            For Each Z In Proyecto.Lista_Zonas
                Contador += Z.Listado_Locales.Count
            Next
            If Contador > 1 Then
                If Mensaje_Aviso = True Then
                    If MsgBox(ConfirmacionES(ValorIdioma) & Local_Con_Id(Seleccion.Id_Local).Nombre_Local, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Zona_Con_Id(Seleccion.Id_Zona).Listado_Locales.Remove(Local_Con_Id(Seleccion.Id_Local))
                        Nodo_Local_Seleccionado.Remove()
                    End If
                Else
                    Zona_Con_Id(Seleccion.Id_Zona).Listado_Locales.Remove(Local_Con_Id(Seleccion.Id_Local))
                    Nodo_Local_Seleccionado.Remove()
                End If
                ' With zones on, this fallback picks the last root node, which is a zone.
                If TreeView1.SelectedNode Is Nothing Then TreeView1.SelectedNode = TreeView1.Nodes(TreeView1.Nodes.Count - 1)
                ' If Proyecto.Seleccion now names a zone, Nodo_Local_Seleccionado returns that
                ' zone's node instead.
                TreeView1.SelectedNode = Nodo_Local_Seleccionado()
                TreeView1.Select()
            End If
        End If

        Seleccion = Nothing

    End Sub

    Private Sub Borrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Borrar_ContextMenu.Click, Borrar_ToolStrip.Click
        Eliminar()

        Actualizar_Proyecto()
    End Sub
    ''' <summary>
    ''' Fills the paste holders from the current selection: a zone when a zone is selected,
    ''' otherwise the selected local.
    ''' </summary>
    Private Sub Copiar()
        Dim Seleccion As Estructura_Seleccion = Proyecto.Seleccion
        ' Both holders are cleared first, so at most one is set. Paste decides by which one is
        ' set, and does nothing when neither is.
        Portapapeles_Zonas = Nothing
        Portapapeles_Local = Nothing
        If Seleccion.Zona_Seleccionada = True Then
            Portapapeles_Zonas = Zona_Con_Id(Seleccion.Id_Zona)
        Else
            Portapapeles_Local = Local_Con_Id(Seleccion.Id_Local)
        End If
        Seleccion = Nothing
        Actualizar_Proyecto()
    End Sub
    ''' <summary>
    ''' Pasting can be repeated, because the holder is never cleared here, and each paste adds
    ''' another item built from it. A held zone is pasted only while zones are on.
    ''' </summary>
    Private Sub Pegar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pegar_ContextMenu.Click, Pegar_ToolStrip.Click
        Dim Seleccion As Estructura_Seleccion = Proyecto.Seleccion
        If Portapapeles_Zonas IsNot Nothing Then
            Anadir_Zona(True)
        ElseIf Portapapeles_Local IsNot Nothing Then
            Anadir_Local(True)
        End If
        Seleccion = Nothing
        Actualizar_Proyecto()
    End Sub
    Private Sub Copiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Copiar_ContextMenu.Click, Copiar_ToolStrip.Click
        Copiar()
        Actualizar_Proyecto()
    End Sub
    ''' <summary>
    ''' Copies and then deletes without asking. If Eliminar refuses the deletion, the item stays
    ''' where it is and the cut acts as a copy.
    ''' </summary>
    Private Sub Cortar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cortar_ContextMenu.Click, Cortar_ToolStrip.Click
        Copiar()
        Eliminar(False)
        Actualizar_Proyecto()
    End Sub

    ''' <summary>
    ''' Saves the current text for the empty-name case and opens the node's label editor.
    ''' AfterLabelEdit turns label editing off again.
    ''' </summary>
    Private Sub Renombrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Renombrar_ToolStrip.Click, Renombrar_ContextMenu.Click
        Memoria_Texto = TreeView1.SelectedNode.Text

        TreeView1.LabelEdit = True
        TreeView1.SelectedNode.BeginEdit()
    End Sub
    ''' <summary>
    ''' The node's text comes from Local_En_Curso, so the caller must have made the local with
    ''' Id_Local current.
    ''' </summary>
    Sub Renombrar_Local(ByVal Id_Local As Object)
        'Procedimiento para renombrar los locales desde otro formulario.
        Nodo_Local_Id(Id_Local).Text = Local_En_Curso.Nombre_Local
        TreeView1.Refresh()
    End Sub
    ''' <summary>
    ''' The node's Text takes the edited label only after this event returns, so the data update is
    ''' deferred to the timer. A cancelled edit keeps the old text, which the tick writes back
    ''' unchanged.
    ''' </summary>
    Private Sub TreeView1_AfterLabelEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles TreeView1.AfterLabelEdit
        TreeView1.LabelEdit = False
        Seleccion_Renombrar = New Estructura_Seleccion(Proyecto.Seleccion)
        Contador_Rename = 0
        TimerRename.Enabled = True
    End Sub
    ''' <summary>
    ''' On the first tick only, copies the node's edited text into the zone or local, stops the
    ''' timer, and refreshes the selection label and the project. Names pass through Quitar_Comas,
    ''' and the node is set back to the stored name.
    ''' </summary>
    Private Sub TimerRename_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRename.Tick
        Contador_Rename += 1
        If Contador_Rename = 1 Then
            With Seleccion_Renombrar
                If .Zona_Seleccionada = True Then
                    Dim Nombre_Renombrar As String = Nodo_Zona_Id(.Id_Zona).Text
                    ' An edit left empty restores the text saved in Memoria_Texto instead.
                    If Nombre_Renombrar <> "" Then
                        Zona_Con_Id(.Id_Zona).Nombre_Zona = Quitar_Comas(Nombre_Renombrar)
                    Else
                        Zona_Con_Id(.Id_Zona).Nombre_Zona = Memoria_Texto
                    End If
                    Nodo_Zona_Id(.Id_Zona).Text = Zona_Con_Id(.Id_Zona).Nombre_Zona
                Else
                    Dim Nombre_Renombrar As String = Nodo_Local_Id(.Id_Local).Text
                    If Nombre_Renombrar <> "" Then
                        Local_Con_Id(.Id_Local).Nombre_Local = Quitar_Comas(Nombre_Renombrar)
                    Else
                        Local_Con_Id(.Id_Local).Nombre_Local = Memoria_Texto
                    End If
                    Nodo_Local_Id(.Id_Local).Text = Local_Con_Id(.Id_Local).Nombre_Local
                End If
            End With
            TimerRename.Enabled = False
            ' Rewrites the selection from the node so Nombre_Seleccion and the main label show the
            ' new name.
            Actualizar_Seleccion()
            Actualizar_Proyecto()
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected zone or local one place up, first in its own list and then among its
    ''' sibling nodes. An item already first stays put. For example, a local at index 2 is removed
    ''' and reinserted at 1.
    ''' </summary>
    Private Sub Subir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Subir_ContextMenu.Click, Subir_ToolStrip.Click
        Dim Cambiar As Integer
        Dim Nodo_Cambiado As New TreeNode
        'Recupero los locales o zonas. Hay que hacerlo así porque si las interfaces tuvieran 
        'imágenes de fondo se evoluciona muy mal. Para estas funciones se pierden al actualizar el treeview
        With Proyecto.Seleccion
            Dim Zona_Actual As Estructura_Zona = Zona_Con_Id(.Id_Zona)
            If .Zona_Seleccionada = True Then
                If Zona_Actual Is Proyecto.Lista_Zonas.First Then
                Else
                    Cambiar = Proyecto.Lista_Zonas.IndexOf(Zona_Actual)
                    Proyecto.Lista_Zonas.Remove(Zona_Actual)
                    Proyecto.Lista_Zonas.Insert(Cambiar - 1, Zona_Actual)
                End If
            Else
                Dim Local_Actual As Estructura_Local = Local_Con_Id(.Id_Local)
                If Local_Actual Is Zona_Actual.Listado_Locales.First Then
                Else
                    Cambiar = Zona_Actual.Listado_Locales.IndexOf(Local_Actual)
                    Zona_Actual.Listado_Locales.Remove(Local_Actual)
                    Zona_Actual.Listado_Locales.Insert(Cambiar - 1, Local_Actual)
                End If
            End If
        End With

        'Hasta aquí cambio las localizaciones de los locales/zonas en la estructura.
        'Y a continuación cambio la internface.
        If Proyecto.Seleccion.Zona_Seleccionada = True Then
            Nodo_Cambiado = Nodo_Zona_Seleccionada()
        Else
            Nodo_Cambiado = Nodo_Local_Seleccionado()
        End If

        ' The node's index is its place among its siblings; 0 means it is already at the top of
        ' the tree.
        Cambiar = Nodo_Cambiado.Index
        If Cambiar > 0 Then
            If Proyecto.Zonas_Activadas = True And Proyecto.Seleccion.Zona_Seleccionada = False Then
                Nodo_Zona_Id(Proyecto.Seleccion.Id_Zona).Nodes.Remove(Nodo_Cambiado)
                Nodo_Zona_Id(Proyecto.Seleccion.Id_Zona).Nodes.Insert(Cambiar - 1, Nodo_Cambiado)
            Else
                TreeView1.Nodes.Remove(Nodo_Cambiado)
                TreeView1.Nodes.Insert(Cambiar - 1, Nodo_Cambiado)
            End If
        End If
        Actualizar_Proyecto()
        ' Reselects the moved node, because removing it from the collection can move the
        ' selection.
        TreeView1.SelectedNode = Nodo_Cambiado
        TreeView1.Select()
    End Sub
    ''' <summary>
    ''' Moves the selected zone or local one place down, first in its own list and then among its
    ''' sibling nodes. An item already last stays put.
    ''' </summary>
    Private Sub Bajar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bajar_ContextMenu.Click, Bajar_ToolStrip.Click
        Dim Cambiar As Integer
        Dim Ultimo As Integer
        Dim Nodo_Cambiado As New TreeNode
        'Recupero los locales o zonas. Hay que hacerlo así porque si las interfaces tuvieran 
        'imágenes de fondo se evoluciona muy mal. Para estas funciones se pierden al actualizar el treeview
        With Proyecto.Seleccion
            Dim Zona_Actual As Estructura_Zona = Zona_Con_Id(.Id_Zona)
            If .Zona_Seleccionada = True Then
                If Zona_Actual Is Proyecto.Lista_Zonas.Last Then
                Else
                    Cambiar = Proyecto.Lista_Zonas.IndexOf(Zona_Actual)
                    Proyecto.Lista_Zonas.Remove(Zona_Actual)
                    Proyecto.Lista_Zonas.Insert(Cambiar + 1, Zona_Actual)
                End If
            Else
                Dim Local_Actual As Estructura_Local = Local_Con_Id(.Id_Local)
                If Local_Actual Is Zona_Actual.Listado_Locales.Last Then
                Else
                    Cambiar = Zona_Actual.Listado_Locales.IndexOf(Local_Actual)
                    Zona_Actual.Listado_Locales.Remove(Local_Actual)
                    Zona_Actual.Listado_Locales.Insert(Cambiar + 1, Local_Actual)
                End If
            End If
        End With

        'Hasta aquí cambio las localizaciones de los locales/zonas en la estructura.
        'Y a continuación cambio la internface.
        If Proyecto.Seleccion.Zona_Seleccionada = True Then
            Nodo_Cambiado = Nodo_Zona_Id(Proyecto.Seleccion.Id_Zona)
            Cambiar = Nodo_Cambiado.Index
            ' Ultimo is the sibling count. The node moves only if Cambiar < Ultimo - 1; with 3
            ' siblings, index 1 moves to 2, and index 2 stays.
            Ultimo = TreeView1.Nodes.Count
        Else
            Nodo_Cambiado = Nodo_Local_Id(Proyecto.Seleccion.Id_Local)
            Cambiar = Nodo_Cambiado.Index
            If Proyecto.Zonas_Activadas = True Then
                Ultimo = Nodo_Zona_Id(Proyecto.Seleccion.Id_Zona).Nodes.Count
            Else
                Ultimo = TreeView1.Nodes.Count
            End If
        End If

        If Cambiar < Ultimo - 1 Then
            If Proyecto.Zonas_Activadas = True And Proyecto.Seleccion.Zona_Seleccionada = False Then
                Nodo_Zona_Id(Proyecto.Seleccion.Id_Zona).Nodes.Remove(Nodo_Cambiado)
                Nodo_Zona_Id(Proyecto.Seleccion.Id_Zona).Nodes.Insert(Cambiar + 1, Nodo_Cambiado)
            Else
                TreeView1.Nodes.Remove(Nodo_Cambiado)
                TreeView1.Nodes.Insert(Cambiar + 1, Nodo_Cambiado)
            End If
        End If
        Actualizar_Proyecto()
        TreeView1.SelectedNode = Nodo_Cambiado
        TreeView1.Select()
    End Sub

    ''' <summary>
    ''' Hands the current local to the main form to show.
    ''' </summary>
    Private Sub Validar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Validar_ContextMenu.Click, Validar_ToolStrip.Click
        Principal.Ver_Local()
    End Sub

    ''' <summary>
    ''' Searches every zone and returns the last local with this Id, or Nothing when no local has
    ''' it.
    ''' </summary>
    Private Function Local_Con_Id(ByVal Id As Integer) As Estructura_Local
        For Each Z In Proyecto.Lista_Zonas
            For Each Lo In Z.Listado_Locales
                If Lo.Id_Local = Id Then
                    Local_Con_Id = Lo
                End If
            Next
        Next
    End Function
    ''' <summary>
    ''' Returns the last zone with this Id, or Nothing when no zone has it.
    ''' </summary>
    Private Function Zona_Con_Id(ByVal Id As Integer) As Estructura_Zona
        For Each Z In Proyecto.Lista_Zonas
            If Z.Id_Zona = Id Then
                Zona_Con_Id = Z
            End If
        Next
    End Function
    ''' <summary>
    ''' Returns the root node keyed by Proyecto.Seleccion.Id_Zona, or root node 0 when zones are
    ''' off. The Id must be a root key, because IndexOfKey returns -1 otherwise.
    ''' </summary>
    Function Nodo_Zona_Seleccionada() As TreeNode
        'Devuelve el nodo de la zona seleccionada.
        Dim Zona As Estructura_Seleccion = Proyecto.Seleccion
        Dim i As Integer
        i = 0
        If Proyecto.Zonas_Activadas = True Then
            i = TreeView1.Nodes.IndexOfKey(Zona.Id_Zona)
        End If
        Nodo_Zona_Seleccionada = TreeView1.Nodes(i)
        Zona = Nothing
    End Function
    Function Nodo_Zona_Id(ByVal Id_Zona As Integer) As TreeNode
        Dim i As Integer
        i = 0
        If Proyecto.Zonas_Activadas = True Then i = TreeView1.Nodes.IndexOfKey(Id_Zona)
        Return TreeView1.Nodes(i)
    End Function

    ''' <summary>
    ''' With zones on, looks for the local under the selected zone's node. If the key is not there
    ''' because the selection is a zone, it returns that zone's node instead. With zones off, it
    ''' looks among the root nodes.
    ''' </summary>
    Function Nodo_Local_Seleccionado() As TreeNode
        'Indica el nodo seleccionado (local). Lo hace a partir de la selección. 
        Dim i, u As Integer
        Dim Local As Estructura_Seleccion = Proyecto.Seleccion
        i = 0 : u = 0
        If Proyecto.Zonas_Activadas = True Then
            i = TreeView1.Nodes.IndexOfKey(Local.Id_Zona)
            u = TreeView1.Nodes(i).Nodes.IndexOfKey(Local.Id_Local)
            If u <> -1 Then
                Nodo_Local_Seleccionado = TreeView1.Nodes(i).Nodes(u)
            Else
                Nodo_Local_Seleccionado = Nodo_Zona_Seleccionada()
                'Si la consulta del treenode da un resultado -1 quiere decir que se ha seleccionado una zona y el treeview no lo detecta.
            End If
        Else
            u = TreeView1.Nodes.IndexOfKey(Local.Id_Local)
            Nodo_Local_Seleccionado = TreeView1.Nodes(u)
        End If
        Local = Nothing
    End Function
    ''' <summary>
    ''' With zones on, first finds the zone whose list holds the local, then looks for the local's
    ''' key under that zone's root node. With zones off, it searches the root nodes directly.
    ''' </summary>
    Function Nodo_Local_Id(ByVal Id_Local As Integer) As TreeNode
        Dim Id_Z As Integer = 0
        Dim i, u As Integer
        i = 0 : u = 0
        If Proyecto.Zonas_Activadas = True Then
            For Each Z In Proyecto.Lista_Zonas
                For Each L In Z.Listado_Locales
                    If L.Id_Local = Id_Local Then
                        Id_Z = Z.Id_Zona
                    End If
                Next
            Next
            i = TreeView1.Nodes.IndexOfKey(Id_Z) ' Busco el ID de la zona
            u = TreeView1.Nodes(i).Nodes.IndexOfKey(Id_Local) 'Busco el ID del local
            Return TreeView1.Nodes(i).Nodes(u)
        Else
            u = TreeView1.Nodes.IndexOfKey(Id_Local) 'Busco el ID del local
            Return TreeView1.Nodes(u)
        End If
    End Function

    ''' <summary>
    ''' Refreshes MiProyecto's table only when this form is opened from the project.
    ''' </summary>
    Private Sub Actualizar_Proyecto()
        If FormSeleccion_AbiertoEnProyecto = True Then
            MiProyecto.Rellenar_Tabla()
        End If
    End Sub

End Class
