''' <summary>
''' Lets the user choose products for either the impulsion or the return side, one grid per table: a
''' diffuser grid plus up to three more grids, along with a shared quantity. On load, each grid is
''' bound to its table. Rows matching articles already stored in Parametros_Impulsion or
''' Parametros_Retorno are preselected; when nothing is stored, the first row is selected. Copies or
''' new articles built from those rows form a working list. Cell clicks and the spinner edit only
''' that working list. Accept sorts the list by table position, replaces the stored list, sets the
''' defined flag and calls Actualizar_DefinicionProducto, while Cancel or deactivation closes the
''' form without storing anything.
''' </summary>
Public Class Form_SeleccionarProductoOV
    '-------------------------------------------------------------------------------------------------------------------------------
    Private Tablas As List(Of DataTable)
    ''' <summary>
    ''' Working list of chosen articles. Clicks and the spinner change it freely, and it reaches the
    ''' stored parameters only when Accept copies it in table order.
    ''' </summary>
    Private Lista_Articulos_Daldera As New List(Of Estructura_Articulo_Daldera)
    ''' <summary>
    ''' True makes load and Accept use Parametros_Impulsion and MiImpulsion; False makes them use
    ''' Parametros_Retorno and MiRetorno.
    ''' </summary>
    Private ModoImpulsion As Boolean
    Private ToolTip_Articulo As New ToolTip
    '-------------------------------------------------------------------------------------------------------------------------------
    Public Sub New(Tablas0 As List(Of DataTable), ModoImpulsion0 As Boolean)
        InitializeComponent()
        ' The arguments are only stored here; the grids are filled in the Load handler, once the
        ' designer controls exist.
        Me.Tablas = Tablas0
        ModoImpulsion = ModoImpulsion0
    End Sub
    '-------------------------------------------------------------------------------------------------------------------------------
    Private Sub Form_SeleccionarProductoOV_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Titulo_Cantidad.Text = Titulo_Cantidad_Items(ValorIdioma)

        ' The spinner is set before any article is built, so the ValueChanged handler it raises
        ' runs over an empty working list and scales nothing.
        If ModoImpulsion Then
            If Parametros_Impulsion.Articulo_Daldera_Definido Then
                ' First needs the stored list to hold at least one article whenever the defined
                ' flag is set; an empty list with the flag on throws here.
                Cantidad_NumericUpDown.Value = Parametros_Impulsion.ListaArticulos.First.Cantidad
            Else
                ' With no stored choice, the spinner starts at the side's diffuser count.
                Cantidad_NumericUpDown.Value = Parametros_Impulsion.N_Difusores_Impulsion
            End If
        Else
            If Parametros_Retorno.Articulo_Daldera_Definido Then
                Cantidad_NumericUpDown.Value = Parametros_Retorno.ListaArticulos.First.Cantidad
            Else
                Cantidad_NumericUpDown.Value = Parametros_Retorno.Numero_Difusores_Retorno
            End If
        End If

        '- DIFUSORES ---------------------------------------------------
        Dim ListaIndices As New List(Of Integer)
        ' The grid rows follow the bound table's rows, so a position found in Tablas(0).Rows is
        ' used directly as a grid row index further down.
        Difusor_DataGridView.DataSource = Tablas(0)
        Difusor_Label.Text = Texto_SelectProducto(ValorIdioma)
        ' Single selection means the diffuser grid always yields at most one article of type
        ' "Difusor" per click.
        Difusor_DataGridView.MultiSelect = False
        If ModoImpulsion Then
            ' Every table row is tested against every stored article, and the match is by code or
            ' description only, not by Tipo. A stored article that matches two rows is therefore
            ' copied twice, once for each row.
            If Parametros_Impulsion.Articulo_Daldera_Definido Then 'Ya ha sido seleccionado el difusor en el modo normal
                For Each row In Tablas(0).Rows
                    For Each Articulo In Parametros_Impulsion.ListaArticulos
                        ' Only two brand settings match anything: "Daldera" compares column 0
                        ' with COD, "CaltaLio" compares column 2 with DESC2. Copies of the stored
                        ' articles keep their quantities and prices, and the spinner changes only
                        ' the copies, so Cancel leaves the stored choice as it was.
                        If (My.Settings.Marca = "Daldera" And row(0) = Articulo.COD) Or (My.Settings.Marca = "CaltaLio" And row(2) = Articulo.DESC2) Then
                            ListaIndices.Add(Tablas(0).Rows.IndexOf(row))
                            Lista_Articulos_Daldera.Add(Articulo.Copia())
                        End If
                    Next
                Next
                ' Row 0 is unselected first so that only matched rows end up highlighted; when
                ' nothing matches, no row stays selected.
                Difusor_DataGridView.Rows(0).Selected = False
                For Each indice In ListaIndices
                    Difusor_DataGridView.Rows(indice).Selected = True
                Next
            Else 'Si el difusor finalmente no es seleccionado en el modo normal
                ' With nothing stored, row 0 becomes the default. Because MultiSelect is off,
                ' SelectedRows holds just that row, so exactly one "Difusor" article is built from
                ' columns 0 to 2 and given the spinner's current quantity.
                Difusor_DataGridView.Rows(0).Selected = True
                For Each difusor In Difusor_DataGridView.SelectedRows
                    Dim Art As New Estructura_Articulo_Daldera(Cantidad_NumericUpDown.Value,
                                                              difusor.Cells.Item(0).value, difusor.Cells.Item(1).value, difusor.Cells.Item(2).value, "Difusor",
                                                              , 1)
                    ' Column 3 is read as the unit price only when PreciosSIG is on; otherwise PU
                    ' keeps what the constructor set.
                    If My.Settings.PreciosSIG Then Art.PU = difusor.Cells.Item(3).value
                    Lista_Articulos_Daldera.Add(Art)
                Next
            End If
        Else
            ' Same matching and default selection as the impulsion branch, but read from
            ' Parametros_Retorno.
            If Parametros_Retorno.Articulo_Daldera_Definido Then 'Ya ha sido seleccionado el difusor en el modo normal
                For Each row In Tablas(0).Rows
                    For Each Articulo In Parametros_Retorno.ListaArticulos
                        If (My.Settings.Marca = "Daldera" And row(0) = Articulo.COD) Or (My.Settings.Marca = "CaltaLio" And row(2) = Articulo.DESC2) Then
                            ListaIndices.Add(Tablas(0).Rows.IndexOf(row))
                            Lista_Articulos_Daldera.Add(Articulo.Copia())
                        End If
                    Next
                Next
                Difusor_DataGridView.Rows(0).Selected = False
                For Each indice In ListaIndices
                    Difusor_DataGridView.Rows(indice).Selected = True
                Next
            Else 'Si el difusor finalmente no es seleccionado en el modo normal
                Difusor_DataGridView.Rows(0).Selected = True
                For Each difusor In Difusor_DataGridView.SelectedRows
                    Dim Art As New Estructura_Articulo_Daldera(Cantidad_NumericUpDown.Value,
                                                              difusor.Cells.Item(0).value, difusor.Cells.Item(1).value, difusor.Cells.Item(2).value, "Difusor",
                                                              , 1)
                    If My.Settings.PreciosSIG Then Art.PU = difusor.Cells.Item(3).value
                    Lista_Articulos_Daldera.Add(Art)
                Next
            End If
        End If

        '- PRIMERA CAPA ------------------------------------------------
        If Tablas.Count >= 2 Then
            DataGridView1.DataSource = Tablas(1)
            Label1.Text = BuscarLabel(Tablas(1).TableName)
            ' Only a table named "Acc" lets several rows be selected, matching the click handler,
            ' which rebuilds all accessories from every selected row.
            DataGridView1.MultiSelect = Tablas(1).TableName = "Acc"
            ' ListaIndices still holds the previous grid's row positions, so it is emptied before
            ' this table's matches are collected.
            ListaIndices.Clear()
            If ModoImpulsion Then
                If Parametros_Impulsion.Articulo_Daldera_Definido Then
                    For Each row In Tablas(1).Rows
                        For Each Articulo In Parametros_Impulsion.ListaArticulos
                            If (My.Settings.Marca = "Daldera" And row(0) = Articulo.COD) Or (My.Settings.Marca = "CaltaLio" And row(2) = Articulo.DESC2) Then
                                ListaIndices.Add(Tablas(1).Rows.IndexOf(row))
                                Lista_Articulos_Daldera.Add(Articulo.Copia())
                            End If
                        Next
                    Next
                    DataGridView1.Rows(0).Selected = False
                    For Each indice In ListaIndices
                        DataGridView1.Rows(indice).Selected = True
                    Next
                Else
                    ' The default is row 0 even for an "Acc" table, so at first a single accessory
                    ' is chosen.
                    DataGridView1.Rows(0).Selected = True
                    For Each Articulo In DataGridView1.SelectedRows
                        Dim Art As New Estructura_Articulo_Daldera(Cantidad_NumericUpDown.Value,
                                                                  Articulo.Cells.Item(0).value, Articulo.Cells.Item(1).value, Articulo.Cells.Item(2).value, Tablas(1).TableName,
                                                                  , 1)
                        If My.Settings.PreciosSIG Then Art.PU = Articulo.Cells.Item(3).value
                        Lista_Articulos_Daldera.Add(Art)
                    Next
                End If
            Else
                If Parametros_Retorno.Articulo_Daldera_Definido Then
                    For Each row In Tablas(1).Rows
                        For Each Articulo In Parametros_Retorno.ListaArticulos
                            If (My.Settings.Marca = "Daldera" And row(0) = Articulo.COD) Or (My.Settings.Marca = "CaltaLio" And row(2) = Articulo.DESC2) Then
                                ListaIndices.Add(Tablas(1).Rows.IndexOf(row))
                                Lista_Articulos_Daldera.Add(Articulo.Copia())
                            End If
                        Next
                    Next
                    DataGridView1.Rows(0).Selected = False
                    For Each indice In ListaIndices
                        DataGridView1.Rows(indice).Selected = True
                    Next
                Else
                    DataGridView1.Rows(0).Selected = True
                    For Each Articulo In DataGridView1.SelectedRows
                        Dim Art As New Estructura_Articulo_Daldera(Cantidad_NumericUpDown.Value,
                                                                  Articulo.Cells.Item(0).value, Articulo.Cells.Item(1).value, Articulo.Cells.Item(2).value, Tablas(1).TableName,
                                                                  , 1)
                        If My.Settings.PreciosSIG Then Art.PU = Articulo.Cells.Item(3).value
                        Lista_Articulos_Daldera.Add(Art)
                    Next
                End If
            End If
        End If

        '- SEGUNDA CAPA ------------------------------------------------
        If Tablas.Count >= 3 Then
            DataGridView2.DataSource = Tablas(2)
            Label2.Text = BuscarLabel(Tablas(2).TableName)
            DataGridView2.MultiSelect = Tablas(2).TableName = "Acc"
            ListaIndices.Clear()
            If ModoImpulsion Then
                If Parametros_Impulsion.Articulo_Daldera_Definido Then
                    For Each row In Tablas(2).Rows
                        For Each Articulo In Parametros_Impulsion.ListaArticulos
                            If (My.Settings.Marca = "Daldera" And row(0) = Articulo.COD) Or (My.Settings.Marca = "CaltaLio" And row(2) = Articulo.DESC2) Then
                                ListaIndices.Add(Tablas(2).Rows.IndexOf(row))
                                Lista_Articulos_Daldera.Add(Articulo.Copia())
                            End If
                        Next
                    Next
                    DataGridView2.Rows(0).Selected = False
                    For Each indice In ListaIndices
                        DataGridView2.Rows(indice).Selected = True
                    Next
                Else
                    DataGridView2.Rows(0).Selected = True
                    For Each Articulo In DataGridView2.SelectedRows
                        Dim Art As New Estructura_Articulo_Daldera(Cantidad_NumericUpDown.Value,
                                                                  Articulo.Cells.Item(0).value, Articulo.Cells.Item(1).value, Articulo.Cells.Item(2).value, Tablas(2).TableName,
                                                                  , 1)
                        If My.Settings.PreciosSIG Then Art.PU = Articulo.Cells.Item(3).value
                        Lista_Articulos_Daldera.Add(Art)
                    Next
                End If
            Else
                If Parametros_Retorno.Articulo_Daldera_Definido Then
                    For Each row In Tablas(2).Rows
                        For Each Articulo In Parametros_Retorno.ListaArticulos
                            If (My.Settings.Marca = "Daldera" And row(0) = Articulo.COD) Or (My.Settings.Marca = "CaltaLio" And row(2) = Articulo.DESC2) Then
                                ListaIndices.Add(Tablas(2).Rows.IndexOf(row))
                                Lista_Articulos_Daldera.Add(Articulo.Copia())
                            End If
                        Next
                    Next
                    DataGridView2.Rows(0).Selected = False
                    For Each indice In ListaIndices
                        DataGridView2.Rows(indice).Selected = True
                    Next
                Else
                    DataGridView2.Rows(0).Selected = True
                    For Each Articulo In DataGridView2.SelectedRows
                        Dim Art As New Estructura_Articulo_Daldera(Cantidad_NumericUpDown.Value,
                                                                  Articulo.Cells.Item(0).value, Articulo.Cells.Item(1).value, Articulo.Cells.Item(2).value, Tablas(2).TableName,
                                                                  , 1)
                        If My.Settings.PreciosSIG Then Art.PU = Articulo.Cells.Item(3).value
                        Lista_Articulos_Daldera.Add(Art)
                    Next
                End If
            End If
        End If

        '- TERCERA CAPA ------------------------------------------------
        If Tablas.Count >= 4 Then
            DataGridView3.DataSource = Tablas(3)
            Label3.Text = BuscarLabel(Tablas(3).TableName)
            DataGridView3.MultiSelect = Tablas(3).TableName = "Acc"
            ListaIndices.Clear()
            If ModoImpulsion Then
                If Parametros_Impulsion.Articulo_Daldera_Definido Then
                    For Each row In Tablas(3).Rows
                        For Each Articulo In Parametros_Impulsion.ListaArticulos
                            If (My.Settings.Marca = "Daldera" And row(0) = Articulo.COD) Or (My.Settings.Marca = "CaltaLio" And row(2) = Articulo.DESC2) Then
                                ListaIndices.Add(Tablas(3).Rows.IndexOf(row))
                                Lista_Articulos_Daldera.Add(Articulo.Copia())
                            End If
                        Next
                    Next
                    DataGridView3.Rows(0).Selected = False
                    For Each indice In ListaIndices
                        DataGridView3.Rows(indice).Selected = True
                    Next
                Else
                    DataGridView3.Rows(0).Selected = True
                    For Each Articulo In DataGridView3.SelectedRows
                        Dim Art As New Estructura_Articulo_Daldera(Cantidad_NumericUpDown.Value,
                                                                  Articulo.Cells.Item(0).value, Articulo.Cells.Item(1).value, Articulo.Cells.Item(2).value, Tablas(3).TableName,
                                                                  , 1)
                        If My.Settings.PreciosSIG Then Art.PU = Articulo.Cells.Item(3).value
                        Lista_Articulos_Daldera.Add(Art)
                    Next
                End If
            Else
                If Parametros_Retorno.Articulo_Daldera_Definido Then
                    For Each row In Tablas(3).Rows
                        For Each Articulo In Parametros_Retorno.ListaArticulos
                            If (My.Settings.Marca = "Daldera" And row(0) = Articulo.COD) Or (My.Settings.Marca = "CaltaLio" And row(2) = Articulo.DESC2) Then
                                ListaIndices.Add(Tablas(3).Rows.IndexOf(row))
                                Lista_Articulos_Daldera.Add(Articulo.Copia())
                            End If
                        Next
                    Next
                    DataGridView3.Rows(0).Selected = False
                    For Each indice In ListaIndices
                        DataGridView3.Rows(indice).Selected = True
                    Next
                Else
                    DataGridView3.Rows(0).Selected = True
                    For Each Articulo In DataGridView3.SelectedRows
                        Dim Art As New Estructura_Articulo_Daldera(Cantidad_NumericUpDown.Value,
                                                                  Articulo.Cells.Item(0).value, Articulo.Cells.Item(1).value, Articulo.Cells.Item(2).value, Tablas(3).TableName,
                                                                  , 1)
                        If My.Settings.PreciosSIG Then Art.PU = Articulo.Cells.Item(3).value
                        Lista_Articulos_Daldera.Add(Art)
                    Next
                End If
            End If

        End If

        ' Layout runs last, after every grid that has a table is bound.
        EquilibrarPaneles()

    End Sub
    '-------------------------------------------------------------------------------------------------------------------------------
    Private Sub EquilibrarPaneles()
        ' The outer splitter leaves 60 pixels below it, measured from the form's height.
        SplitContainer8.SplitterDistance = Me.Height - 60
        '------------------------------------------------------------------------------
        Dim H0, H1, Resto As Integer
        H0 = SplitContainer1.Height
        H1 = Tablas.Count
        Resto = H0 - 4 - H1 * 50
        ' Cases are keyed by the number of tables beyond the diffuser table. Each used outer
        ' splitter gets an equal share of H0, each inner splitter a 25-pixel upper pane, and the
        ' first unused container is hidden. For example, H0 = 601 with two tables gives 601 / 2 =
        ' 300.5, which the Integer property rounds to even, 300. A list of five or more tables
        ' matches no case, so the designer splitter positions stay.
        Select Case Tablas.Count - 1
            Case 0
                SplitContainer1.SplitterDistance = H0            'Tan solo el objeto
                SplitContainer2.SplitterDistance = 25            'Tan solo el objeto
                SplitContainer3.Visible = False

            Case 1
                SplitContainer1.SplitterDistance = H0 / 2
                SplitContainer2.SplitterDistance = 25
                SplitContainer3.SplitterDistance = H0 / 2
                SplitContainer4.SplitterDistance = 25
                SplitContainer5.Visible = False

            Case 2
                SplitContainer1.SplitterDistance = H0 / 3
                SplitContainer2.SplitterDistance = 25
                SplitContainer3.SplitterDistance = H0 / 3
                SplitContainer4.SplitterDistance = 25
                SplitContainer5.SplitterDistance = H0 / 3
                SplitContainer6.SplitterDistance = 25
                SplitContainer7.Visible = False

            ' All four grids are in use here, so no container is hidden.
            Case 3
                SplitContainer1.SplitterDistance = H0 / 4
                SplitContainer2.SplitterDistance = 25
                SplitContainer3.SplitterDistance = H0 / 4
                SplitContainer4.SplitterDistance = 25
                SplitContainer5.SplitterDistance = H0 / 4
                SplitContainer6.SplitterDistance = 25
                SplitContainer7.SplitterDistance = 25

        End Select
        '------------------------------------------------------------------------------

    End Sub
    '-------------------------------------------------------------------------------------------------------------------------------
    Private Function BuscarLabel(Nombre As String) As String
        ' Maps a table name to its localized grid title. Any other name returns Nothing, which
        ' leaves the label without text.
        Select Case Nombre
            Case "Compuerta" : Return Texto_SelectCompuerta(ValorIdioma)
            Case "Plenum" : Return Texto_SelectPlenum(ValorIdioma)
            Case "Filtro" : Return Texto_SelectFiltro(ValorIdioma)
            Case "Acc" : Return Texto_SelectAcc(ValorIdioma)
        End Select
        Return Nothing
    End Function
    '-------------------------------------------------------------------------------------------------------------------------------
    Private Function Rango(Tipo As String) As Integer
        ' Sort key for Accept. "Difusor" ranks 0 and any other type ranks by the index of the
        ' first table with that name; for tables named X, Plenum and Acc, Plenum ranks 1 and Acc
        ' ranks 2. A type found in no table gets -1 and sorts ahead of the diffuser.
        If Tipo = "Difusor" Then Return 0
        Return Tablas.FindIndex(Function(T) T.TableName = Tipo)
    End Function
    '-------------------------------------------------------------------------------------------------------------------------------
    Private Sub DataGridView_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView3.CellClick, DataGridView2.CellClick, DataGridView1.CellClick, Difusor_DataGridView.CellClick
        '-------------------------------------------------------------------------------------------------------------------------------
        Dim Tipo As String = ""
        ' The clicked grid is matched by control name and translated into the type tag of its
        ' articles.
        Select Case CType(sender, DataGridView).Name
            Case Difusor_DataGridView.Name : Tipo = "Difusor"
            Case DataGridView1.Name : Tipo = Tablas(1).TableName
            Case DataGridView2.Name : Tipo = Tablas(2).TableName
            Case DataGridView3.Name : Tipo = Tablas(3).TableName
        End Select

        ' Grids other than "Acc" hold one article per type. The loop keeps the last article with
        ' this Tipo, and only that one is removed. When none exists, Remove receives Nothing,
        ' finds nothing and leaves the list unchanged.
        If Not Tipo = "Acc" Then
            '-------------------------------------------------------------------------------------------------------------------------------
            Dim Art0 As Estructura_Articulo_Daldera = Nothing
            For Each Art In Lista_Articulos_Daldera
                If Art.Tipo = Tipo Then Art0 = Art       'Para borrar el existente del mismo tipo
            Next
            Lista_Articulos_Daldera.Remove(Art0)
            ' A click that leaves no cell selected just drops the type's article. Otherwise the
            ' new article takes the first selected row and the spinner's current quantity.
            If Not CType(sender, DataGridView).SelectedCells.Count = 0 Then
                Dim COD, Ref, Desc As String, Art As Estructura_Articulo_Daldera
                COD = CType(sender, DataGridView).SelectedRows.Item(0).Cells.Item(0).Value.ToString
                Ref = CType(sender, DataGridView).SelectedRows.Item(0).Cells.Item(1).Value.ToString
                Desc = CType(sender, DataGridView).SelectedRows.Item(0).Cells.Item(2).Value.ToString
                Art = New Estructura_Articulo_Daldera(Cantidad_NumericUpDown.Value, COD, Ref, Desc, Tipo,, 1)
                ' With PreciosSIG on, the price is the text of column 3 of the selected row.
                If My.Settings.PreciosSIG Then Art.PU = CType(sender, DataGridView).SelectedRows.Item(0).Cells.Item(3).Value.ToString
                Lista_Articulos_Daldera.Add(Art)
            End If
        Else
            '- To add a new article to the Lista_Articulos_Daldera
            '-------------------------------------------------------------------------------------------------------------------------------
            Dim Lista_Art_Acc As New List(Of Estructura_Articulo_Daldera)    'Lista de los accesorios
            ' Accessories are found in one loop and removed in a second, because removing items
            ' while a For Each runs over the same list would throw on its next step.
            For Each Art In Lista_Articulos_Daldera      'Busca los accesorios
                If Art.Tipo = "Acc" Then Lista_Art_Acc.Add(Art)
            Next
            For Each Acc In Lista_Art_Acc
                Lista_Articulos_Daldera.Remove(Acc)        'Borra todos los accesorios para reescribirlos
            Next
            If Not CType(sender, DataGridView).SelectedCells.Count = 0 Then
                Dim COD, Ref, Desc As String, PU As Integer, Art As Estructura_Articulo_Daldera
                ' Each selected row becomes one "Acc" article. The price given to the constructor
                ' comes from column 4 when PreciosSIG is on and from column 3 otherwise, and with
                ' PreciosSIG on, PU is then set again from column 3.
                For Each Row In CType(sender, DataGridView).SelectedRows
                    COD = Row.cells.Item(0).Value.ToString
                    Ref = Row.Cells.Item(1).Value.ToString
                    Desc = Row.Cells.Item(2).Value.ToString
                    ' The cell text is converted to Integer on assignment, so a price cell that is
                    ' not numeric throws InvalidCastException.
                    PU = Row.Cells.Item(If(My.Settings.PreciosSIG, 4, 3)).Value.ToString
                    Dim Tipo2 = "Acc"
                    Art = New Estructura_Articulo_Daldera(Cantidad_NumericUpDown.Value, COD, Ref, Desc, Tipo2, PU, 1)
                    If My.Settings.PreciosSIG Then Art.PU = Row.Cells.Item(3).Value.ToString
                    Lista_Articulos_Daldera.Add(Art)
                Next
            End If

        End If

    End Sub
    '-------------------------------------------------------------------------------------------------------------------------------
    Private Sub Aceptar_Button_Click(sender As Object, e As EventArgs) Handles Aceptar_Button.Click
        ' Only articles whose Tipo is "Difusor" or one of the names of tables 1 to 3 are carried
        ' over; an article matching no case is left out of the stored list.
        Dim Lista_Articulos_Ordenada As New List(Of Estructura_Articulo_Daldera)
        ' OrderBy is stable, so articles of equal rank, such as several accessories, keep the
        ' order they had in the working list.
        For Each Art In Lista_Articulos_Daldera.OrderBy(Function(A) Rango(A.Tipo))
            Select Case Art.Tipo
                Case "Difusor" : Lista_Articulos_Ordenada.Add(Art)
                ' Each article is slotted by the position of its table, so the stored order is
                ' diffuser, then tables 1, 2 and 3, whatever order the clicks left it in. The
                ' articles are read in that order and appended one after another.
                Case Tablas(1).TableName : Lista_Articulos_Ordenada.Add(Art)
                Case Tablas(2).TableName : Lista_Articulos_Ordenada.Add(Art)
                Case Tablas(3).TableName : Lista_Articulos_Ordenada.Add(Art)

            End Select
        Next

        If ModoImpulsion Then
            ' The stored list object is emptied and refilled rather than swapped, so code holding
            ' the same ListaArticulos sees the new articles. The flag is set before
            ' Actualizar_DefinicionProducto runs, and the next load uses it to preselect these
            ' rows.
            Parametros_Impulsion.ListaArticulos.Clear()
            For Each Art In Lista_Articulos_Ordenada
                Parametros_Impulsion.ListaArticulos.Add(Art)
            Next
            Parametros_Impulsion.Articulo_Daldera_Definido = True
            MiImpulsion.Actualizar_DefinicionProducto()
        Else
            ' Same replacement for the return side, followed by the refresh of MiRetorno.
            Parametros_Retorno.ListaArticulos.Clear()
            For Each Art In Lista_Articulos_Ordenada
                Parametros_Retorno.ListaArticulos.Add(Art)
            Next
            Parametros_Retorno.Articulo_Daldera_Definido = True
            MiRetorno.Actualizar_DefinicionProducto()
        End If

        ' The form closes only after the stored parameters are updated and the refresh call has
        ' returned.
        Me.Close()
    End Sub
    '-------------------------------------------------------------------------------------------------------------------------------
    Private Sub Cancelar_Button_Click(sender As Object, e As EventArgs) Handles Cancelar_Button.Click, Me.Deactivate
        Me.Close()
    End Sub
    '-------------------------------------------------------------------------------------------------------------------------------
    Private Sub Cantidad_NumericUpDown_ValueChanged(sender As Object, e As EventArgs) Handles Cantidad_NumericUpDown.ValueChanged
        ' Every working article is rescaled from the spinner: spinner 4 with Cantidad_Por_Dif 2
        ' gives a Cantidad of 8. Articles added later by clicks start at the spinner value they
        ' are built with.
        For Each Art In Lista_Articulos_Daldera
            Art.Cantidad = Cantidad_NumericUpDown.Value * Art.Cantidad_Por_Dif
        Next
    End Sub
    '-------------------------------------------------------------------------------------------------------------------------------

End Class
