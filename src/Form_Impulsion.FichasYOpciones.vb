Imports Microsoft.Office.Interop
Imports System.Data.OleDb

Partial Public Class Form_Impulsion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the technical sheet list from the path list for the active brand. Any other brand
    ''' value leaves the list empty.
    ''' </summary>
    Private Sub Actualizar_Fichas_Tecnicas()
        FichaTecnica_ListView.Items.Clear()
        ' A new ImageList is built on every refresh and replaces the previous one at the end.
        Dim ImListFT As New ImageList
        Dim i_AI, i_CX, i_FG As Integer '' Definimos una variable para recorrer el bucle. 

        With Plantilla_Impulsion
            Select Case My.Settings.Marca
                Case "Airflow"
                    '' Para cada una de las fichas tecnicas del Documento
                    For i_AI = 0 To .Ruta_Fichas_Producto.Count - 1                 'Buscamos todas las fichas pertenecientes a la plantilla de impulsion y a las compuertas, filtros y plenums posibles.
                        ' Item i gets image index i, which matches the icon added in the same
                        ' step, so items and icons stay aligned. The relative path is also the
                        ' item key.
                        FichaTecnica_ListView.Items.Insert(i_AI, .Ruta_Fichas_Producto(i_AI), ExtraeNombreAF(.Ruta_Fichas_Producto(i_AI)), i_AI)
                        ' Paths are relative to Ruta_Data, and the icon is read from the file at
                        ' that full path.
                        ImListFT.Images.Add(IconoFicha(Ruta_Data & .Ruta_Fichas_Producto(i_AI).ToString)) 'y lo añadimos a la nueva imageList
                    Next                                      'Pasamos a la siguiente ficha y lo hacemos de nuevo.
                Case "Daldera"
                    '' Para cada una de las fichas tecnicas del Documento
                    For i_CX = 0 To .Ruta_Fichas_Producto_Daldera.Count - 1                 'Buscamos todas las fichas pertenecientes a la plantilla de impulsion y a las compuertas, filtros y plenums posibles.
                        FichaTecnica_ListView.Items.Insert(i_CX, .Ruta_Fichas_Producto_Daldera(i_CX), ExtraeNombreDaldera(.Ruta_Fichas_Producto_Daldera(i_CX)), i_CX)
                        ImListFT.Images.Add(IconoFicha(Ruta_Data & .Ruta_Fichas_Producto_Daldera(i_CX).ToString))  'y lo añadimos a la nueva imageList
                    Next                                      'Pasamos a la siguiente ficha y lo hacemos de nuevo.
                Case "CaltaLio"
                    '' Para cada una de las fichas tecnicas del Documento
                    For i_FG = 0 To .Ruta_Fichas_Producto_FG.Count - 1                 'Buscamos todas las fichas pertenecientes a la plantilla de impulsion y a las compuertas, filtros y plenums posibles.
                        ' CaltaLio sheets are named with ExtraeNombreAF, the same as Airflow.
                        FichaTecnica_ListView.Items.Insert(i_FG, .Ruta_Fichas_Producto_FG(i_FG), ExtraeNombreAF(.Ruta_Fichas_Producto_FG(i_FG)), i_FG)
                        ImListFT.Images.Add(IconoFicha(Ruta_Data & .Ruta_Fichas_Producto_FG(i_FG).ToString))  'y lo añadimos a la nueva imageList
                    Next                                      'Pasamos a la siguiente ficha y lo hacemos de nuevo.
                Case Else

            End Select
        End With
        Dim ImListAnterior As ImageList = FichaTecnica_ListView.SmallImageList
        FichaTecnica_ListView.SmallImageList = ImListFT
        If Not ImListAnterior Is Nothing Then ImListAnterior.Dispose()

    End Sub

    Public Function IconoFicha(ByVal ruta As String) As System.Drawing.Bitmap
        Using ico As System.Drawing.Icon = System.Drawing.Icon.ExtractAssociatedIcon(ruta)
            Return ico.ToBitmap
        End Using
    End Function

    ''' <summary>
    ''' Label_BIM is shown only when Ruta_Revit is not Nothing, even when it holds no paths.
    ''' </summary>
    Private Sub Actualizar_BIM()
        BIM_ListView.Items.Clear()
        Dim ImListBIM As New ImageList
        Label_BIM.Visible = False
        Dim i_BIM As Integer

        With Plantilla_Impulsion
            If Not .Ruta_Revit Is Nothing Then '' Para cada una de las fichas tecnicas del Documento
                For i_BIM = 0 To .Ruta_Revit.Count - 1                 'Buscamos todas las fichas pertenecientes a la plantilla de impulsion y a las compuertas, filtros y plenums posibles.
                    BIM_ListView.Items.Add(.Ruta_Revit(i_BIM), ExtraeNombreAF(.Ruta_Revit(i_BIM)), i_BIM)
                    ImListBIM.Images.Add(IconoFicha(Ruta_Data & .Ruta_Revit(i_BIM).ToString)) 'y lo añadimos a la nueva imageList
                Next                                      'Pasamos a la siguiente ficha y lo hacemos de nuevo.
                Label_BIM.Visible = True
            End If

        End With
        Dim ImListAnterior As ImageList = BIM_ListView.SmallImageList
        BIM_ListView.SmallImageList = ImListBIM
        If Not ImListAnterior Is Nothing Then ImListAnterior.Dispose()

    End Sub

    Private Sub BIM_ListView_DoubleClick(sender As Object, e As EventArgs) Handles BIM_ListView.DoubleClick
        Dim ruta As String = ""
        If BIM_ListView.SelectedItems.Count = 1 Then
            ' The selected index is used directly on Ruta_Revit, which holds because items were
            ' added in list order.
            ruta = Ruta_Data & Plantilla_Impulsion.Ruta_Revit(BIM_ListView.SelectedIndices(0)).ToString
            Process.Start(ruta)
        End If
    End Sub

    Private Sub FichaTecnica_ListView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FichaTecnica_ListView.DoubleClick
        ''Abre una ficha tecnica PDF.
        Dim ruta As String = ""
        Dim sel_ej As Integer = 0
        If FichaTecnica_ListView.SelectedItems.Count = 1 Then
            Select Case My.Settings.Marca
                Case "Airflow"
                    ' The index maps into the brand's path list only while My.Settings.Marca
                    ' matches the brand used when the list was filled.
                    ruta = Ruta_Data & Plantilla_Impulsion.Ruta_Fichas_Producto(DirectCast(sender, ListView).SelectedIndices(0)).ToString
                Case "Daldera"
                    ruta = Ruta_Data & Plantilla_Impulsion.Ruta_Fichas_Producto_Daldera(DirectCast(sender, ListView).SelectedIndices(0)).ToString
                Case "CaltaLio"
                    ruta = Ruta_Data & Plantilla_Impulsion.Ruta_Fichas_Producto_FG(DirectCast(sender, ListView).SelectedIndices(0)).ToString
            End Select
            Process.Start(ruta)
        End If
    End Sub

#Region "Opciones Monobloque"

#Region "Compuerta"
    ''' <summary>
    ''' Each opening rebuilds the full list as "reference : description" and preselects the current
    ''' damper. If no Id matches, index 0 is preselected.
    ''' </summary>
    Private Sub Compuerta_ComboBox_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Compuerta_ComboBox.DropDown
        ''Esta funcion carga las compuertas desde la estructura "plantilla_imp"
        Dim Lista_Compuerta As New List(Of String)
        Dim compuerta_recomendada As Integer = 0

        For i As Integer = 0 To Plantilla_Impulsion.Lista_Compuerta.Count - 1 Step 1
            ' IIf evaluates both branches, so both reference properties are read whatever the
            ' brand.
            Lista_Compuerta.Add(IIf(My.Settings.Marca = "Daldera", Plantilla_Impulsion.Lista_Compuerta(i).Referencia_Compuerta_Daldera, Plantilla_Impulsion.Lista_Compuerta(i).Referencia_Compuerta) & " : " & Plantilla_Impulsion.Lista_Compuerta(i).Descripcion_Compuerta(ValorIdioma))
            If Plantilla_Impulsion.Lista_Compuerta(i).Id_Compuerta = Parametros_Impulsion.Compuerta_Seleccionada.Id_Compuerta Then compuerta_recomendada = i
        Next

        Compuerta_ComboBox.DataSource = Lista_Compuerta
        Compuerta_ComboBox.SelectedIndex = compuerta_recomendada

    End Sub

    Private Sub Compuerta_ComboBox_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Compuerta_ComboBox.DropDownClosed
        ''Esta funcion guarda el valor de la compuerta en la estructura "parametros_imp" y actualiza el valor en el combobox para que al ser despligado no muestre la lista, si no el valor.
        Parametros_Impulsion.Compuerta_Seleccionada = Plantilla_Impulsion.Lista_Compuerta(Compuerta_ComboBox.SelectedIndex)
        Compuerta_ComboBox_RegistrarValor()
        Calcular_dP()
        Calcular_Lw()
        ' Results are refreshed only after both dP and Lw are recalculated.
        Actualizar_Resultados(False)

    End Sub

    ''' <summary>
    ''' Replaces the DataSource with a one-item list so the closed combo shows only the chosen
    ''' reference, without its description.
    ''' </summary>
    Private Sub Compuerta_ComboBox_RegistrarValor()
        ''Esta funcion actualiza el valor en el combobox para que al ser despligado no muestre la lista, si no el valor.
        Dim Lista_Compuerta As New List(Of String) 'Esta lista no sirve para nada, pero para saturar el combo y que solo muestre un valor.
        Lista_Compuerta.Add(IIf(My.Settings.Marca = "Daldera", Parametros_Impulsion.Compuerta_Seleccionada.Referencia_Compuerta_Daldera, Parametros_Impulsion.Compuerta_Seleccionada.Referencia_Compuerta))
        Compuerta_ComboBox.DataSource = Lista_Compuerta
    End Sub

#End Region

#Region "Plenum"

    ''' <summary>
    ''' Same pattern as the damper combo. The list follows Lista_Plenum order, and index 0 is used
    ''' when the current plenum is not found.
    ''' </summary>
    Private Sub Plenum_ComboBox_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Plenum_ComboBox.DropDown
        ''Esta funcion carga los plenums desde la estructura "plantilla_imp"
        Dim Lista_Plenum As New List(Of String)
        Dim plenum_recomendada As Integer = 0

        For i As Integer = 0 To Plantilla_Impulsion.Lista_Plenum.Count - 1 Step 1
            Lista_Plenum.Add(IIf(My.Settings.Marca = "Daldera", Plantilla_Impulsion.Lista_Plenum(i).Referencia_Plenum_Daldera, Plantilla_Impulsion.Lista_Plenum(i).Referencia_Plenum) & " : " & Plantilla_Impulsion.Lista_Plenum(i).Descripcion_Plenum(ValorIdioma))
            If Plantilla_Impulsion.Lista_Plenum(i).Id_Plenum = Parametros_Impulsion.Plenum_Seleccionado.Id_Plenum Then plenum_recomendada = i
        Next

        Plenum_ComboBox.DataSource = Lista_Plenum
        Plenum_ComboBox.SelectedIndex = plenum_recomendada

    End Sub

    Private Sub Plenum_ComboBox_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Plenum_ComboBox.DropDownClosed
        ''Esta funcion guarda el valor del plenum en la estructura "parametros_imp" y actualiza el valor en el combobox para que al ser despligado no muestre la lista, si no el valor.
        Parametros_Impulsion.Plenum_Seleccionado = Plantilla_Impulsion.Lista_Plenum(Plenum_ComboBox.SelectedIndex)
        Plenum_ComboBox_RegistrarValor()
        Calcular_dP()
        Calcular_Lw()
        Actualizar_Resultados(False)
    End Sub

    Private Sub Plenum_ComboBox_RegistrarValor()
        ''Esta funcion actualiza el valor en el combobox para que al ser despligado no muestre la lista, si no el valor.
        Dim Lista_Plenum As New List(Of String)
        Lista_Plenum.Add(IIf(My.Settings.Marca = "Daldera", Parametros_Impulsion.Plenum_Seleccionado.Referencia_Plenum_Daldera, Parametros_Impulsion.Plenum_Seleccionado.Referencia_Plenum))
        Plenum_ComboBox.DataSource = Lista_Plenum
    End Sub

#End Region

#Region "Filtro"
    ''' <summary>
    ''' Same pattern as the damper combo. The list follows Lista_Filtro order, and index 0 is used
    ''' when the current filter is not found.
    ''' </summary>
    Private Sub Filtro_ComboBox_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Filtro_ComboBox.DropDown
        ''Esta funcion carga los filtros desde la estructura "plantilla_imp"
        Dim Lista_Filtro As New List(Of String)
        Dim filtro_recomendada As Integer = 0

        For i As Integer = 0 To Plantilla_Impulsion.Lista_Filtro.Count - 1 Step 1
            Lista_Filtro.Add(IIf(My.Settings.Marca = "Daldera", Plantilla_Impulsion.Lista_Filtro(i).Referencia_Filtro_Daldera, Plantilla_Impulsion.Lista_Filtro(i).Referencia_Filtro) & " : " & Plantilla_Impulsion.Lista_Filtro(i).Descripcion_Filtro(ValorIdioma))
            If Plantilla_Impulsion.Lista_Filtro(i).Id_Filtro = Parametros_Impulsion.Filtro_Seleccionado.Id_Filtro Then filtro_recomendada = i

        Next

        Filtro_ComboBox.DataSource = Lista_Filtro
        Filtro_ComboBox.SelectedIndex = filtro_recomendada

    End Sub

    Private Sub Filtro_ComboBox_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Filtro_ComboBox.DropDownClosed
        ''Esta funcion guarda el valor del filtro en la estructura "parametros_imp".
        Parametros_Impulsion.Filtro_Seleccionado = Plantilla_Impulsion.Lista_Filtro(Filtro_ComboBox.SelectedIndex)
        filtro_ComboBox_RegistrarValor()
        Calcular_dP()
        Calcular_Lw()
        Actualizar_Resultados(False)
    End Sub

    Private Sub filtro_ComboBox_RegistrarValor()
        ''Esta funcion actualiza el valor en el combobox para que al ser despligado no muestre la lista, si no el valor.
        Dim Lista_Filtro As New List(Of String)
        Lista_Filtro.Add(IIf(My.Settings.Marca = "Daldera", Parametros_Impulsion.Filtro_Seleccionado.Referencia_Filtro_Daldera, Parametros_Impulsion.Filtro_Seleccionado.Referencia_Filtro))
        Filtro_ComboBox.DataSource = Lista_Filtro
    End Sub

#End Region

#Region "Productos OV"

    Private Sub DefinirProductoOV_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DefinirProductoOV_Button.Click

        Dim DaD_Producto_OV As OleDbDataAdapter
        Dim TaD_Producto_OV As New DataTable
        Dim Lista_TaD_Producto_OV As New List(Of DataTable)
        Dim consulta_SQL_Producto As String
        Dim consulta_SQL_componentes As String
        Dim sel_Amp As Boolean

        Dim TaD_Producto_OV_compuerta As New DataTable
        Dim TaD_Producto_OV_plenum As New DataTable
        Dim TaD_Producto_OV_filtro As New DataTable
        Dim TaD_Producto_OV_accDifusor As New DataTable

        TaD_Producto_OV.TableName = "Difusor"
        TaD_Producto_OV_compuerta.TableName = "Compuerta"
        TaD_Producto_OV_plenum.TableName = "Plenum"
        TaD_Producto_OV_filtro.TableName = "Filtro"
        TaD_Producto_OV_accDifusor.TableName = "Acc"

        ' Every query in this handler runs on this one connection, which is closed after the
        ' accessory query or when any query fails.
        dBConnection.Open()
        Try
        ' The columns depend on brand and PreciosSIG. For example, Daldera with PreciosSIG
        ' selects "COD_CLIENTE, DESC1_CLIENTE, DESC2_CLIENTE, PRECIO_UNIT". Without PreciosSIG no
        ' price column is selected.
        consulta_SQL_componentes = "SELECT " & IIf(My.Settings.Marca = "Daldera", "COD_CLIENTE, DESC1_CLIENTE, DESC2_CLIENTE", "COD_COMP_AF, COD_AF, REF_AF") & IIf(My.Settings.PreciosSIG, IIf(My.Settings.Marca = "Daldera", ", PRECIO_UNIT", ", PRECIO_UNIT_FG"), "")
        ' Each price lookup falls back in three steps. First it tries the exact nominal L, and H
        ' unless height is disabled. Then it tries L=999, and H=999 unless height is disabled.
        ' Then it tries a code of 99 alone. Each Fill runs only when the earlier ones returned no
        ' rows, so the table holds the result of one query.
        consulta_SQL_Producto = consulta_SQL_componentes & " FROM Tarifa_OV WHERE" & " L=" & CStr(Parametros_Impulsion.Longitud_Nominal) & IIf(Not Plantilla_Impulsion.Altura_Desactivada, " AND H=" & CStr(Parametros_Impulsion.Altura_Nominal), "") & " AND COD_EFLOW_DIF=" & Plantilla_Impulsion.Id_Tarifa
        DaD_Producto_OV = New OleDbDataAdapter(consulta_SQL_Producto, dBConnection)
        DaD_Producto_OV.Fill(TaD_Producto_OV)

        If TaD_Producto_OV.Rows.Count < 1 Then
            consulta_SQL_Producto = consulta_SQL_componentes & " FROM Tarifa_OV WHERE" & "  L=" & CStr(999) & IIf(Not Plantilla_Impulsion.Altura_Desactivada, " AND H=" & CStr(999), "") & " AND COD_EFLOW_DIF=" & Plantilla_Impulsion.Id_Tarifa
            DaD_Producto_OV = New OleDbDataAdapter(consulta_SQL_Producto, dBConnection)
            DaD_Producto_OV.Fill(TaD_Producto_OV)
            If TaD_Producto_OV.Rows.Count < 1 Then
                ' 99 & 1 concatenates to the code 991 for "Rejillas" and 992 for any other family.
                consulta_SQL_Producto = consulta_SQL_componentes & " FROM Tarifa_OV WHERE" & "  COD_EFLOW_DIF=" & 99 & IIf(Plantilla_Impulsion.Familia(0) = "Rejillas", 1, 2)
                DaD_Producto_OV = New OleDbDataAdapter(consulta_SQL_Producto, dBConnection)
                DaD_Producto_OV.Fill(TaD_Producto_OV)
            End If
        End If


        ' Damper ids 6, 15, 16 and 17 set sel_Amp. Together with id 1 they skip the damper price
        ' lookup below. Or evaluates all four comparisons.
        sel_Amp = Parametros_Impulsion.Compuerta_Seleccionada.Id_Compuerta = 6 Or Parametros_Impulsion.Compuerta_Seleccionada.Id_Compuerta = 15 Or
                           Parametros_Impulsion.Compuerta_Seleccionada.Id_Compuerta = 16 Or Parametros_Impulsion.Compuerta_Seleccionada.Id_Compuerta = 17

        ' Not binds looser than =, so this reads (Not Id = 1) And (Not sel_Amp). The damper tables
        ' are queried only for an id other than 1 that is outside the sel_Amp set.
        If Not Parametros_Impulsion.Compuerta_Seleccionada.Id_Compuerta = 1 And Not sel_Amp Then
            consulta_SQL_Producto = consulta_SQL_componentes & " FROM Tarifa_OV WHERE" & "  L=" & CStr(Parametros_Impulsion.Longitud_Nominal) & IIf(Not Plantilla_Impulsion.Altura_Desactivada, " AND H=" & CStr(Parametros_Impulsion.Altura_Nominal), "") & " AND COD_EFLOW_COMP=" & Parametros_Impulsion.Compuerta_Seleccionada.Id_Tarifa
            DaD_Producto_OV = New OleDbDataAdapter(consulta_SQL_Producto, dBConnection)
            DaD_Producto_OV.Fill(TaD_Producto_OV_compuerta)
            If TaD_Producto_OV_compuerta.Rows.Count < 1 Then
                consulta_SQL_Producto = consulta_SQL_componentes & " FROM Tarifa_OV WHERE" & "  L=" & CStr(999) & IIf(Not Plantilla_Impulsion.Altura_Desactivada, " AND H=" & CStr(999), "") & " AND COD_EFLOW_COMP=" & Parametros_Impulsion.Compuerta_Seleccionada.Id_Tarifa
                DaD_Producto_OV = New OleDbDataAdapter(consulta_SQL_Producto, dBConnection)
                DaD_Producto_OV.Fill(TaD_Producto_OV_compuerta)
                If TaD_Producto_OV_compuerta.Rows.Count < 1 Then
                    consulta_SQL_Producto = consulta_SQL_componentes & " FROM Tarifa_OV WHERE" & "  COD_EFLOW_COMP=" & 99
                    DaD_Producto_OV = New OleDbDataAdapter(consulta_SQL_Producto, dBConnection)
                    DaD_Producto_OV.Fill(TaD_Producto_OV_compuerta)
                End If
            End If
        End If

        ''PLENUM
        If Not Parametros_Impulsion.Plenum_Seleccionado.Id_Plenum = 1 Then
            ' This first plenum lookup always filters on H and also accepts H=0, whether or not
            ' Altura_Desactivada is set. The fallback below honours Altura_Desactivada.
            consulta_SQL_Producto = consulta_SQL_componentes & " FROM Tarifa_OV WHERE" & "  L=" & CStr(Parametros_Impulsion.Longitud_Nominal) & " AND (H=" & CStr(Parametros_Impulsion.Altura_Nominal) & " OR H=0) AND COD_EFLOW_PLEN=" & Parametros_Impulsion.Plenum_Seleccionado.Id_Tarifa
            DaD_Producto_OV = New OleDbDataAdapter(consulta_SQL_Producto, dBConnection)
            DaD_Producto_OV.Fill(TaD_Producto_OV_plenum)
            If TaD_Producto_OV_plenum.Rows.Count < 1 Then
                consulta_SQL_Producto = consulta_SQL_componentes & " FROM Tarifa_OV WHERE" & "  L=" & CStr(999) & IIf(Not Plantilla_Impulsion.Altura_Desactivada, " AND H=" & CStr(999), "") & " AND COD_EFLOW_PLEN=" & Parametros_Impulsion.Plenum_Seleccionado.Id_Tarifa
                DaD_Producto_OV = New OleDbDataAdapter(consulta_SQL_Producto, dBConnection)
                DaD_Producto_OV.Fill(TaD_Producto_OV_plenum)
                If TaD_Producto_OV_plenum.Rows.Count < 1 Then
                    consulta_SQL_Producto = consulta_SQL_componentes & " FROM Tarifa_OV WHERE" & "  COD_EFLOW_PLEN=" & 99
                    DaD_Producto_OV = New OleDbDataAdapter(consulta_SQL_Producto, dBConnection)
                    DaD_Producto_OV.Fill(TaD_Producto_OV_plenum)
                End If
            End If
        End If

        ''Filtro
        If Not Parametros_Impulsion.Filtro_Seleccionado.Id_Filtro = 1 Then
            consulta_SQL_Producto = consulta_SQL_componentes & " FROM Tarifa_OV WHERE" & "  L=" & CStr(Parametros_Impulsion.Longitud_Nominal) & IIf(Not Plantilla_Impulsion.Altura_Desactivada, " AND H=" & CStr(Parametros_Impulsion.Altura_Nominal), "") & " AND COD_EFLOW_FILTRO=" & Parametros_Impulsion.Filtro_Seleccionado.Id_Tarifa
            DaD_Producto_OV = New OleDbDataAdapter(consulta_SQL_Producto, dBConnection)
            DaD_Producto_OV.Fill(TaD_Producto_OV_filtro)
            If TaD_Producto_OV_filtro.Rows.Count < 1 Then
                consulta_SQL_Producto = consulta_SQL_componentes & " FROM Tarifa_OV WHERE" & "  L=" & CStr(999) & IIf(Not Plantilla_Impulsion.Altura_Desactivada, " AND H=" & CStr(999), "") & " AND COD_EFLOW_FILTRO=" & Parametros_Impulsion.Filtro_Seleccionado.Id_Tarifa
                DaD_Producto_OV = New OleDbDataAdapter(consulta_SQL_Producto, dBConnection)
                DaD_Producto_OV.Fill(TaD_Producto_OV_filtro)
                If TaD_Producto_OV_filtro.Rows.Count < 1 Then
                    consulta_SQL_Producto = consulta_SQL_componentes & " FROM Tarifa_OV WHERE" & "  COD_EFLOW_FILTRO=" & 99
                    DaD_Producto_OV = New OleDbDataAdapter(consulta_SQL_Producto, dBConnection)
                    DaD_Producto_OV.Fill(TaD_Producto_OV_filtro)
                End If
            End If
        End If

        ''ACESORIOS DIFUSOR
        Dim sel_Plen As Boolean
        sel_Plen = Not Parametros_Impulsion.Plenum_Seleccionado.Id_Plenum = 1

        ' Accessory rows match L or L=0 and H or H=0, and also return CANT_ACC. Item 0 of
        ' Lista_Acc is always included by its Id_Tarifa; with no accessory the query is not run.
        consulta_SQL_Producto = consulta_SQL_componentes & ", CANT_ACC FROM Tarifa_OV WHERE (L=" & CStr(Parametros_Impulsion.Longitud_Nominal) & " OR L=0) AND (H=" & CStr(Parametros_Impulsion.Altura_Nominal) & " OR H=0) AND (COD_EFLOW_ACCMONTAJE="

        If Plantilla_Impulsion.Lista_Acc.Count >= 1 Then
            consulta_SQL_Producto += CStr(Plantilla_Impulsion.Lista_Acc(0).Id_Tarifa)
            For i = 1 To Plantilla_Impulsion.Lista_Acc.Count - 1
                ' From index 1 on, an accessory is added by Id_Tarifa only when its CompatiblePlenum
                ' differs from sel_Plen. With a plenum chosen (sel_Plen True), only accessories
                ' with CompatiblePlenum False are added.
                If Not sel_Plen = Plantilla_Impulsion.Lista_Acc(i).CompatiblePlenum Then consulta_SQL_Producto += " OR COD_EFLOW_ACCMONTAJE=" & CStr(Plantilla_Impulsion.Lista_Acc(i).Id_Tarifa)
            Next
            ' Closes the OR group opened after "AND (" in the accessory query.
            consulta_SQL_Producto += ")"
            DaD_Producto_OV = New OleDbDataAdapter(consulta_SQL_Producto, dBConnection)
            DaD_Producto_OV.Fill(TaD_Producto_OV_accDifusor)
        End If

        Finally
            dBConnection.Close()
        End Try

        RenombrarColumnas(TaD_Producto_OV)
        RenombrarColumnas(TaD_Producto_OV_compuerta)
        RenombrarColumnas(TaD_Producto_OV_filtro)
        RenombrarColumnas(TaD_Producto_OV_plenum)
        RenombrarColumnas(TaD_Producto_OV_accDifusor)

        ' The selection form opens only when the diffuser itself has a price row. Empty component
        ' tables are left out, and the list order is Difusor, Compuerta, Filtro, Plenum, Acc.
        If TaD_Producto_OV.Rows.Count > 0 Then
            Lista_TaD_Producto_OV.Add(TaD_Producto_OV)
            If TaD_Producto_OV_compuerta.Rows.Count > 0 Then Lista_TaD_Producto_OV.Add(TaD_Producto_OV_compuerta)
            If TaD_Producto_OV_filtro.Rows.Count > 0 Then Lista_TaD_Producto_OV.Add(TaD_Producto_OV_filtro)
            If TaD_Producto_OV_plenum.Rows.Count > 0 Then Lista_TaD_Producto_OV.Add(TaD_Producto_OV_plenum)
            If TaD_Producto_OV_accDifusor.Rows.Count > 0 Then Lista_TaD_Producto_OV.Add(TaD_Producto_OV_accDifusor)

            Dim form_OV As New Form_SeleccionarProductoOV(Lista_TaD_Producto_OV, True)
            form_OV.Show()
        Else
            MsgBox("Le produit sélectionné n'apparait pas dans la liste de prix")
        End If

    End Sub

#End Region


#End Region

End Class
