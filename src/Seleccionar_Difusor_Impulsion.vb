' Lets the user pick an impulsion diffuser from a three-level tree of family, series and product,
' and applies the choice to the current premises. Cargar_Nodos_Impulsion must run before the form
' is used. It builds the tree from MisFamilias, MisSeries and MisProductos and keeps a parallel
' list of node data that Datos searches by node reference. AfterSelect shows the photo and
' reference of the selected product. Accepting calls Actualizar_Difusor, which replaces the
' impulsion template and tells MiImpulsion whether the diffusion category changed.
Imports System.Data.OleDb

Public Class Seleccionar_Difusor_Impulsion

    Private Consulta As String
    Private comando As OleDbDataAdapter
    Private Font_Familia As New Font("Verdana", 8, FontStyle.Bold)

    ''' <summary>
    ''' One entry per tree node, holding the row values behind it, because a TreeNode here carries
    ''' only text and a key.
    ''' </summary>
    Private Lista_Nodos As New List(Of Estructura_Dato_Nodo)

    ''' <summary>
    ''' Only translates the fixed captions; the tree is filled separately by Cargar_Nodos_Impulsion.
    ''' </summary>
    Private Sub Seleccionar_Difusor_Impulsion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '* Cargar idiomas para inicio
        Cambiar_Idiomas()

    End Sub

    ''' <summary>
    ''' Desactivar_Dibujo stays True while the nodes are added and the initial selection fires
    ''' AfterSelect.
    ''' </summary>
    Public Sub Cargar_Nodos_Impulsion()

        Desactivar_Dibujo = True

        'Añadir familias
        For Each D As DataRow In MisFamilias.Rows
            'Añadir el nodo Familia
            Dim Nodo_Familia As TreeNode = Productos_TreeView.Nodes.Add(D(0 + ValorIdioma))
            'Guardar los datos del nodo
            Dim D_Nodo_Familia As New Estructura_Dato_Nodo(Nodo_Familia, New String() {D(0), D(1), D(2), D(3)})
            'Añadirlo a la lista
            Lista_Nodos.Add(D_Nodo_Familia)
        Next

        'Añadir series
        For Each D As DataRow In MisSeries.Rows
            'Buscar el nodo padre
            For Each Nodo_Padre As TreeNode In Productos_TreeView.Nodes
                ' A series attaches to a family by comparing the displayed text in the current
                ' language, so parents depend on the translated names matching exactly.
                If Nodo_Padre.Text = D(0 + ValorIdioma) Then
                    'Añadir el nodo hijo Serie
                    Dim Nodo_Serie As TreeNode = Nodo_Padre.Nodes.Add(D(4 + ValorIdioma))
                    'Guardar los datos del nodo
                    Dim D_Nodo_Serie As New Estructura_Dato_Nodo(Nodo_Serie, New String() {D(0), D(1), D(2), D(3)}, New String() {D(4), D(5), D(6), D(7)})
                    'Añadirlo a la lista
                    Lista_Nodos.Add(D_Nodo_Serie)
                End If
            Next
        Next

        'Añadir productos
        For Each D As DataRow In MisProductos.Rows
            For Each Nodo_Padre As TreeNode In Productos_TreeView.Nodes
                For Each Nodo_Hijo As TreeNode In Nodo_Padre.Nodes
                    ' The scan covers every family, so a series name shared by several families
                    ' gets a copy of the product under each match.
                    If Nodo_Hijo.Text = D(4 + ValorIdioma) Then
                        'Añadir el nodo hijo Producto
                        Dim Nodo_Producto As TreeNode = Nodo_Hijo.Nodes.Add(D(13), D(12))
                        'Guardar los datos del nodo
                        If D(14) Is DBNull.Value Then
                            ' With no photo column value, RutaFoto keeps its default empty string.
                            Dim D_Nodo_Producto As New Estructura_Dato_Nodo(Nodo_Producto, New String() {D(0), D(1), D(2), D(3)}, New String() {D(4), D(5), D(6), D(7)}, New String() {D(8), D(9), D(10), D(11)}, D(12), D(13))
                            'Añadirlo a la lista
                            Lista_Nodos.Add(D_Nodo_Producto)
                        Else
                            ' The node key is column 13, the diffuser id, which
                            ' Aceptar_Button_Click later reads back with CInt.
                            Dim D_Nodo_Producto As New Estructura_Dato_Nodo(Nodo_Producto, New String() {D(0), D(1), D(2), D(3)}, New String() {D(4), D(5), D(6), D(7)}, New String() {D(8), D(9), D(10), D(11)}, D(12), D(13), D(14))
                            'Añadirlo a la lista
                            Lista_Nodos.Add(D_Nodo_Producto)
                        End If
                    End If
                Next
            Next
        Next

        'Poner colores
        For Each Nodo_Padre As TreeNode In Productos_TreeView.Nodes
            Nodo_Padre.ForeColor = Color.Blue
            For Each Nodo_Hijo As TreeNode In Nodo_Padre.Nodes
                Nodo_Hijo.ForeColor = Color.DarkBlue
                For Each Nodo_Producto As TreeNode In Nodo_Hijo.Nodes
                    ' With an active impulsion, the product whose key equals the stored diffuser
                    ' id is selected. Otherwise the first product of the first series of the first
                    ' family is selected, which needs at least one product under that path.
                    If Local_En_Curso.Impulsion_Activa Then
                        If Nodo_Producto.Name = Local_En_Curso.Id_Difusor_Impulsion Then
                            Productos_TreeView.SelectedNode = Nodo_Producto
                        End If
                    Else
                        'Mas opciones
                        Productos_TreeView.SelectedNode = Productos_TreeView.Nodes(0).Nodes(0).Nodes(0)
                    End If
                Next
            Next
        Next
        Productos_TreeView.Select()

        Desactivar_Dibujo = False

    End Sub

    ''' <summary>
    ''' ContextMenu items 0, 1, 3 and 4 get text; index 2 is not touched.
    ''' </summary>
    Private Sub Cambiar_Idiomas()
        'Actualizar menu e idioma segun Valor
        ContextMenu.Items(0).Text = Texto_Expandir(ValorIdioma)
        ContextMenu.Items(1).Text = Texto_Colapsar(ValorIdioma)
        ContextMenu.Items(3).Text = Texto_Validar(ValorIdioma)
        ContextMenu.Items(4).Text = Texto_Cancelar(ValorIdioma)
        Seleccion_Text.Text = Texto_Seleccion(ValorIdioma) & " :"
        Me.Text = Impulsion_Texto(ValorIdioma)
    End Sub

    Private Sub Productos_TreeView_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Productos_TreeView.AfterSelect

        'Imagen grande
        Dim RutaFoto As String = ""
        Dim Foto As Image = Nothing
        Dim N As TreeNode = Productos_TreeView.SelectedNode
        Dim Seleccion As String = ""
        Dim Descripcion As String = ""

        ' Selecting a family or series moves down to its first child. Setting SelectedNode here
        ' raises AfterSelect again, so the nested call handles the deeper node. A family therefore
        ' ends on its first series' first product, and a node without children would fail at
        ' Nodes(0).
        If Productos_TreeView.SelectedNode.Level < 2 Then
            Productos_TreeView.SelectedNode.Expand()
            Productos_TreeView.SelectedNode = Productos_TreeView.SelectedNode.Nodes(0)
            If Productos_TreeView.SelectedNode.Level < 2 Then
                Productos_TreeView.SelectedNode.Expand()
                Productos_TreeView.SelectedNode = Productos_TreeView.SelectedNode.Nodes(0)
            End If
        End If

        ' After the redirects, this is the node that the nested AfterSelect calls have settled on.
        Dim D_Nodo As Estructura_Dato_Nodo = Datos(Productos_TreeView.SelectedNode)

        If D_Nodo.Level = 2 Then
            ' The path comes from the family's first value and the photo name. For a family value
            ' "F" and photo "P" it becomes Ruta_Data\Fotos\F\P.bmp, with each backslash then
            ' replaced by the platform separator.
            RutaFoto = D_Nodo.Familia(0) & "\" & D_Nodo.RutaFoto & ".bmp"
            Foto = System.Drawing.Image.FromFile((Ruta_Data & "\Fotos\" & RutaFoto).Replace("\", IO.Path.DirectorySeparatorChar))
            Seleccion = D_Nodo.Referencia
            Descripcion = D_Nodo.Producto(ValorIdioma)
        End If

        D_Nodo = Nothing

        ' Family and series leave Foto and both texts empty, which clears the preview.
        PictureBox1.Image = Foto
        Seleccion_Label.Text = Seleccion
        Descripcion_Label.Text = Descripcion

    End Sub

    Private Sub Seleccionar_Difusor_Impulsion_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        My.Forms.Principal.Enabled = True
    End Sub

    Private Sub Expandir_Nodos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpandirTodosLosNodosToolStripMenuItem.Click
        Productos_TreeView.ExpandAll()
    End Sub

    Private Sub Colapsar_Nodos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColapsarTodosLosNodosToolStripMenuItem.Click
        Productos_TreeView.CollapseAll()
    End Sub

    ''' <summary>
    ''' Deactivate is also handled, so the form closes as soon as it loses focus, the same as
    ''' cancelling.
    ''' </summary>
    Private Sub Cancelar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelar_Button.Click, CancelarSelecciónToolStripMenuItem.Click, MyBase.Deactivate
        Me.Close()
    End Sub

    Private Sub Aceptar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aceptar_Button.Click, ValidarSelecciónToolStripMenuItem.Click
        Dim N_Prod As TreeNode = Productos_TreeView.SelectedNode
        ' Only level-2 product nodes are accepted. Other levels show a warning and return focus to
        ' the tree.
        If N_Prod.Level = 2 Then
            'Actualizar
            Actualizar_Difusor(CInt(N_Prod.Name))
            'Actualizar cuadro si procede
            MiImpulsion.Pintar_Imagen()
            Me.Close()
        Else
            MsgBox(TextoAvisoSeleccionar(ValorIdioma))
            Productos_TreeView.Select()
        End If
    End Sub

    ''' <summary>
    ''' Public, so the diffuser can be changed without the tree. It records the new id, rebuilds the
    ''' template from it and resets the dependent selections.
    ''' </summary>
    Public Sub Actualizar_Difusor(ByVal Id_difusor As Integer)

        'Cambio
        Dim Cambio As Boolean = False
        Dim Tipo_Anterior As String = ""
        ' With no previous impulsion, Tipo_Anterior stays empty, which TipoDifusion maps to 0.
        If Local_En_Curso.Impulsion_Activa Then
            Tipo_Anterior = Plantilla_Impulsion.Tipo_Difusion
        End If

        'Desactivar calculo
        Desactivar_Dibujo = True

        'Actualizamos los datos generales.
        Local_En_Curso.Id_Difusor_Impulsion = Id_difusor
        Local_En_Curso.Impulsion_Activa = True

        'Cargar Plantilla Impulsion
        Local_En_Curso.Plantilla_Impulsion_Local = New Estructura_Plantilla_Impulsion(Id_difusor)

        'Por defecto seleccionamos la primera Compuerta, Filtro y Plenum
        Local_En_Curso.Parametros_Impulsion_Local.Compuerta_Seleccionada = Local_En_Curso.Plantilla_Impulsion_Local.Lista_Compuerta(0)
        ' Each of the three lists must hold at least one item, because index 0 is read without a
        ' check.
        Local_En_Curso.Parametros_Impulsion_Local.Filtro_Seleccionado = Local_En_Curso.Plantilla_Impulsion_Local.Lista_Filtro(0)
        Local_En_Curso.Parametros_Impulsion_Local.Plenum_Seleccionado = Local_En_Curso.Plantilla_Impulsion_Local.Lista_Plenum(0)

        'Actualizamos el formulario de establecimiento impulsión.
        MiImpulsion.Actualizar_Formulario(Not TipoDifusion(Local_En_Curso.Plantilla_Impulsion_Local.Tipo_Difusion) = TipoDifusion(Tipo_Anterior), False)

        'Activar de nuevo el calculo
        Desactivar_Dibujo = False

    End Sub

    'Numeramos el tipo de difusor
    Public Function TipoDifusion(ByVal Tipo As String) As Integer
        ' The category numbers group the types: 1 for wall, 2 for console, 3 for ceiling, 0 for
        ' any other text.
        Select Case Tipo
            Case "Toberas de largo alcance (pared)", "Rejillas (pared)"
                Return 1
            Case "Rejillas (consola)"
                Return 2
            Case "Difusores (techo)", "Difusores lineales (techo)"
                Return 3
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Linear search by reference. If several entries match, the last one wins, and the result is
    ''' Nothing when none match.
    ''' </summary>
    Private Function Datos(ByVal Nodo As TreeNode) As Estructura_Dato_Nodo
        For Each DNodo As Estructura_Dato_Nodo In Lista_Nodos
            If DNodo.Nodo Is Nodo Then
                Datos = DNodo
            End If
        Next
    End Function

    Private Class Estructura_Dato_Nodo
        Public Nodo As TreeNode
        ''' <summary>
        ''' Indice and Level are copied when the entry is built. Level holds 0 for family, 1 for
        ''' series and 2 for product, matching the tree depth.
        ''' </summary>
        Public Indice As Integer
        Public Level As Integer
        Public Id_Difusor As Integer
        ''' <summary>
        ''' The four-element arrays are indexed by ValorIdioma, so it must stay between 0 and 3.
        ''' </summary>
        Public Familia(3) As String
        Public Serie(3) As String
        Public Producto(3) As String
        Public Referencia As String
        Public RutaFoto As String

        ''' <summary>
        ''' Family nodes pass only Familia0 and series nodes add Serie0. The other fields keep
        ''' Nothing, "" or -1 as Id_Difusor.
        ''' </summary>
        Public Sub New(ByVal Nodo0 As TreeNode, ByVal Familia0() As String, Optional ByVal Serie0() As String = Nothing, Optional ByVal Producto0() As String = Nothing, Optional ByVal Referencia0 As String = "", Optional ByVal Id_Difusor0 As Integer = -1, Optional ByVal RutaFoto0 As String = "")
            Me.Nodo = Nodo0
            Me.Indice = Nodo.Index
            Me.Level = Nodo.Level
            Me.Familia = Familia0
            Me.Serie = Serie0
            Me.Producto = Producto0
            Me.Referencia = Referencia0
            Me.Id_Difusor = Id_Difusor0
            Me.RutaFoto = RutaFoto0
        End Sub
    End Class

End Class
