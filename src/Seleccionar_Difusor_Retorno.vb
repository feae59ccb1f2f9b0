''' <summary>
''' A pick-list form for choosing a return diffuser from a three-level tree of family, series and
''' product nodes, each level drawn from its own table (MisFamilias_Retorno, MisSeries_Retorno,
''' MisProductos_Retorno). Cargar_Nodos_Retorno must run before the tree is used: it builds the
''' nodes, records each node's row data in Lista_Nodos, and then sets the initial selection. Datos
''' looks that data up again when a node is selected, so the photo and labels can be filled in.
''' Accepting a product node writes its id into Local_En_Curso and refreshes MiRetorno. Closing the
''' form by any route re-enables Principal.
''' </summary>
Public Class Seleccionar_Difusor_Retorno

    Private MisFamilias As New DataTable
    Private MisSeries As New DataTable
    Private MisProductos As New DataTable
    Private Consulta As String
    Private comando As System.Data.OleDb.OleDbDataAdapter
    Private Font_Familia As New Font("Verdana", 8, FontStyle.Bold)
    ''' <summary>
    ''' One entry per tree node; Datos scans it by node reference, so it must be filled before any
    ''' AfterSelect fires.
    ''' </summary>
    Private Lista_Nodos As New List(Of Estructura_Dato_Nodo)

    ''' <summary>
    ''' Row data kept beside a tree node. The arrays hold whichever four columns the caller passes
    ''' first, second and third; the field names do not always match what is stored.
    ''' </summary>
    Private Class Estructura_Dato_Nodo

        Public Nodo As TreeNode
        Public Indice As Integer
        Public Level As Integer
        Public Id_Difusor As Integer
        Public Familia(3) As String
        Public Serie(3) As String
        Public Producto(3) As String
        Public Referencia As String
        Public RefAF As String

        Public Sub New(ByVal Nodo0 As TreeNode, ByVal Familia0() As String, Optional ByVal Serie0() As String = Nothing, Optional ByVal Producto0() As String = Nothing, Optional ByVal Referencia0 As String = "", Optional ByVal Id_Difusor0 As Integer = -1, Optional ByVal RefAF0 As String = "")

            Nodo = Nodo0
            ' The node is already attached when this runs, so Index and Level reflect its real
            ' place in the tree (0 family, 1 series, 2 product).
            Indice = Nodo.Index
            Level = Nodo.Level
            ' Family nodes pass only this array, which leaves Serie and Producto as Nothing.
            Familia = Familia0
            Serie = Serie0
            Producto = Producto0
            Referencia = Referencia0
            Id_Difusor = Id_Difusor0
            RefAF = RefAF0

        End Sub

    End Class

    Private Sub Seleccionar_Difusor_Retorno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Call Cambiar_Idiomas()

    End Sub

    Public Sub Cargar_Nodos_Retorno()

        ' Column ValorIdioma gives the family's display text, so ValorIdioma must be 0 to 3 to
        ' stay inside each four-column group.
        For Each MiFila As DataRow In MisFamilias_Retorno.Rows

            Dim Nodo_Familia As TreeNode = Productos_TreeView.Nodes.Add(MiFila(0 + ValorIdioma))

            Dim Dato_Familia() As String = New String() {MiFila(0), MiFila(1), MiFila(2), MiFila(3)}
            Dim Dato_Nodo As New Estructura_Dato_Nodo(Nodo_Familia, Dato_Familia)
            Lista_Nodos.Add(Dato_Nodo)

        Next

        For Each MiFila_Serie As DataRow In MisSeries_Retorno.Rows

            For Each Nodo_Familia As TreeNode In Productos_TreeView.Nodes

                ' Series are attached by matching text, not by id. If two families show the same
                ' text, each of them gets its own copy of the series.
                If Nodo_Familia.Text = MiFila_Serie(0 + ValorIdioma) Then

                    Dim Nodo_Serie As TreeNode = Nodo_Familia.Nodes.Add(MiFila_Serie(4 + ValorIdioma))

                    Dim Dato_Serie() As String = New String() {MiFila_Serie(0), MiFila_Serie(1), MiFila_Serie(2), MiFila_Serie(3)}
                    Dim Dato_Familia() As String = New String() {MiFila_Serie(4), MiFila_Serie(5), MiFila_Serie(6), MiFila_Serie(7)}
                    ' The series columns 0-3 go into Familia and columns 4-7 go into Serie.
                    Dim Dato_Nodo As New Estructura_Dato_Nodo(Nodo_Serie, Dato_Serie, Dato_Familia)
                    Lista_Nodos.Add(Dato_Nodo)

                End If

            Next

        Next

        For Each MiFila_Producto As DataRow In MisProductos_Retorno.Rows

            For Each Nodo_Familia As TreeNode In Productos_TreeView.Nodes

                For Each Nodo_Serie As TreeNode In Nodo_Familia.Nodes

                    ' Products are matched to series through column 4+ValorIdioma. Every series
                    ' node in every family is checked, so a product whose series text repeats
                    ' appears under each match.
                    If Nodo_Serie.Text = MiFila_Producto(4 + ValorIdioma) Then

                        ' The key (Name) is column 13, which is later converted to the diffuser
                        ' id. The visible text is column 12.
                        Dim Nodo_Producto As TreeNode = Nodo_Serie.Nodes.Add(MiFila_Producto(13), MiFila_Producto(12))

                        Dim Dato_Referencia() As String = New String() {MiFila_Producto(0), MiFila_Producto(1), MiFila_Producto(2), MiFila_Producto(3)}
                        Dim Dato_Serie() As String = New String() {MiFila_Producto(4), MiFila_Producto(5), MiFila_Producto(6), MiFila_Producto(7)}
                        Dim Dato_Familia() As String = New String() {MiFila_Producto(8), MiFila_Producto(9), MiFila_Producto(10), MiFila_Producto(11)}
                        ' A null column 14 leaves RefAF as "", which makes the photo lookup fall
                        ' back to Referencia.
                        If MiFila_Producto(14) Is DBNull.Value Then
                            Dim Dato_Nodo As New Estructura_Dato_Nodo(Nodo_Producto, Dato_Referencia, Dato_Serie, Dato_Familia, MiFila_Producto(12), MiFila_Producto(13))
                            Lista_Nodos.Add(Dato_Nodo)
                        Else
                            Dim Dato_Nodo As New Estructura_Dato_Nodo(Nodo_Producto, Dato_Referencia, Dato_Serie, Dato_Familia, MiFila_Producto(12), MiFila_Producto(13), MiFila_Producto(14))
                            Lista_Nodos.Add(Dato_Nodo)
                        End If

                    End If

                Next

            Next

        Next

        For Each Nodo_Familia As TreeNode In Productos_TreeView.Nodes

            Nodo_Familia.ForeColor = Color.Blue

            For Each Nodo_Serie As TreeNode In Nodo_Familia.Nodes

                Nodo_Serie.ForeColor = Color.DarkBlue

                For Each Nodo_Producto As TreeNode In Nodo_Serie.Nodes

                    ' CREAMOS UNA BUCLE PARA SELECCIONAR EL ULTIMO DIFUSOR AÑADIDO  '

                    If Local_En_Curso.Retorno_Activo = True Then
                        ' Reselects the diffuser already chosen, matched by the numeric Name of
                        ' the node. Setting SelectedNode fires AfterSelect, which is safe here
                        ' because Lista_Nodos is already complete.
                        If CDbl(Nodo_Producto.Name) = Local_En_Curso.Id_Difusor_Retorno Then
                            Productos_TreeView.SelectedNode = Nodo_Producto
                        End If
                    Else
                        ' With no active return, the first product of the first series of the
                        ' first family is selected. This throws if any of those levels is empty.
                        Productos_TreeView.SelectedNode = Productos_TreeView.Nodes(0).Nodes(0).Nodes(0)
                    End If

                Next

            Next

        Next

        Productos_TreeView.Select()

    End Sub

    Private Sub Cambiar_Idiomas()

        Me.ContextMenu.Items(0).Text = Texto_Expandir(ValorIdioma)
        Me.ContextMenu.Items(1).Text = Texto_Colapsar(ValorIdioma)
        ' Item 2 is left untouched.
        Me.ContextMenu.Items(3).Text = Texto_Validar(ValorIdioma)
        Me.ContextMenu.Items(4).Text = Texto_Cancelar(ValorIdioma)
        Me.Seleccion_Text.Text = Texto_Seleccion(ValorIdioma) & " :"
        Me.Text = Retorno_Texto(ValorIdioma)

    End Sub

    Private Sub Productos_TreeView_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Productos_TreeView.AfterSelect

        Dim FotoProducto As String = ""
        Dim Imagen As Drawing.Image = Nothing
        Dim Seleccion As TreeNode = Productos_TreeView.SelectedNode


        Dim Familia_Text As String = ""
        Dim Producto_Text As String = ""

        ' A family or series selection is pushed down to its first child, at most twice, so the
        ' shown data is always a product's. Each reassignment re-fires this handler recursively,
        ' so the code below runs once per level passed. A level with no children makes Nodes(0)
        ' throw.
        If Me.Productos_TreeView.SelectedNode.Level < 2 Then
            Me.Productos_TreeView.SelectedNode.Expand()
            Me.Productos_TreeView.SelectedNode = Me.Productos_TreeView.SelectedNode.Nodes(0)
            If Me.Productos_TreeView.SelectedNode.Level < 2 Then
                Me.Productos_TreeView.SelectedNode.Expand()
                Me.Productos_TreeView.SelectedNode = Me.Productos_TreeView.SelectedNode.Nodes(0)
            End If
        End If


        ' Datos returns Nothing for a node missing from Lista_Nodos, and the Level read below
        ' would then fail.
        Dim Dato As Estructura_Dato_Nodo = Datos(Me.Productos_TreeView.SelectedNode)

        If Dato.Level = 2 Then

            If Dato.RefAF <> "" Then
                ' Path example: Familia(0) = "A" and RefAF = "R7" give "A\R7.bmp" under
                ' Ruta_Data\Fotos. For a product node, Familia(0) holds column 0 of the product
                ' row.
                FotoProducto = Dato.Familia(0) & "\" & Dato.RefAF & ".bmp"
            Else
                FotoProducto = Dato.Familia(0) & "\" & Dato.Referencia & ".bmp"
            End If
            ' Backslashes are swapped for the platform separator. FromFile throws if the bitmap is
            ' missing.
            Imagen = Image.FromFile((Ruta_Data & "\Fotos\" & FotoProducto).Replace("\", IO.Path.DirectorySeparatorChar))
            Familia_Text = Dato.Referencia
            ' For a product node, Producto holds columns 8-11 of its row.
            Producto_Text = Dato.Producto(ValorIdioma)
        End If

        Dato = Nothing

        ' When the node is not a product, Imagen stays Nothing, which clears the picture.
        Me.PictureBox1.Image = Imagen
        Me.Seleccion_Label.Text = Familia_Text
        Me.Descripcion_Label.Text = Producto_Text

    End Sub

    Private Sub Seleccionar_Difusor_Impulsion_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        Principal.Enabled = True

    End Sub

    Private Sub Expandir_Nodos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpandirTodosLosNodosToolStripMenuItem.Click

        Productos_TreeView.ExpandAll()

    End Sub

    Private Sub Colapsar_Nodos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColapsarTodosLosNodosToolStripMenuItem.Click

        Productos_TreeView.CollapseAll()

    End Sub

    ''' <summary>
    ''' Losing focus also closes the form, so clicking elsewhere acts as cancel.
    ''' </summary>
    Private Sub Cancelar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelar_Button.Click, CancelarSelecciónToolStripMenuItem.Click, Me.Deactivate

        Me.Close()

    End Sub

    Private Sub Aceptar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aceptar_Button.Click, ValidarSelecciónToolStripMenuItem.Click

        Dim Seleccion As TreeNode = Productos_TreeView.SelectedNode

        ' Only product nodes are accepted. Any other selection leaves the form open with nothing
        ' changed.
        If Seleccion.Level = 2 Then

            ' Name holds column 13, the diffuser id.
            Call Actualizar_Difusor_Retorno(CInt(Seleccion.Name))

            MiRetorno.Pintar_Imagen()
            Me.Close()
            Productos_TreeView.Select()

        End If

    End Sub

    Public Sub Actualizar_Difusor_Retorno(ByVal Id_Difusor_Retorno As Integer)

        ' INICIALIZAMOS LAS VARIABLES DE RETORNO LOCALES '

        Local_En_Curso.Id_Difusor_Retorno = Id_Difusor_Retorno
        ' This flag makes the next Cargar_Nodos_Retorno preselect this id.
        Local_En_Curso.Retorno_Activo = True

        Local_En_Curso.Plantilla_Retorno_Local = New Estructura_Plantilla_Retorno(Id_Difusor_Retorno)

        ' Each list of the new template must have at least one entry, because its first item
        ' becomes the default.
        Local_En_Curso.Parametros_Retorno_Local.Compuerta_Seleccionada = Local_En_Curso.Plantilla_Retorno_Local.Lista_Compuerta(0)
        Local_En_Curso.Parametros_Retorno_Local.Filtro_Seleccionado = Local_En_Curso.Plantilla_Retorno_Local.Lista_Filtro(0)
        Local_En_Curso.Parametros_Retorno_Local.Plenum_Seleccionado = Local_En_Curso.Plantilla_Retorno_Local.Lista_Plenum(0)

        ' ACTUALIZAMOS EL FORMULARIO DE RETORNO '

        MiRetorno.Actualizar_Formulario(False)

    End Sub

    ''' <summary>
    ''' Linear search by reference. If several entries hold the same node, the last one wins.
    ''' </summary>
    Private Function Datos(ByVal Nodo As TreeNode) As Estructura_Dato_Nodo

        For Each Item As Estructura_Dato_Nodo In Lista_Nodos
            If Item.Nodo Is Nodo Then Datos = Item
        Next

    End Function

End Class
