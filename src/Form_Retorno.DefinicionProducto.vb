' Finds the price-list rows that define the product for the Retorno unit and keeps the article
' cart display in step with them. The button handler runs one to three lookups against Tarifa_OV
' for each component (diffuser, damper, plenum, filter) and one for accessories, then passes the
' non-empty tables to Form_SeleccionarProductoOV. Opening any sizing or component combo while
' articles are already defined asks whether to discard them. Declining stores that combo in the
' shared Combo field and starts Timer1, whose tick closes the list again.
' Actualizar_DefinicionProducto redraws the cart count and the tooltips from
' Parametros_Retorno.ListaArticulos.
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports System.Math
Imports System.Runtime.InteropServices
Imports Microsoft.WindowsAPICodePack.Dialogs
Imports Microsoft.Reporting.WinForms
Partial Public Class Form_Retorno
    Inherits System.Windows.Forms.Form

    Private Sub DefinirProductoOV_Button_Click(sender As Object, e As EventArgs) Handles DefinirProductoOV_Button.Click
        Dim ListaDt As New List(Of DataTable)
        Dim DtDifusores As New DataTable
        Dim DtCompuerta As New DataTable
        Dim DtPlenum As New DataTable
        Dim Dtfiltro As New DataTable
        Dim DtAcc As New DataTable
        Dim CadenaSQL As String
        Dim CadenaSQLBase As String
        Dim DesAdap As OleDbDataAdapter
        Dim COD_AF_Basico As Boolean
        Dim Existe As Boolean

        ' Names are set before filling because the tables later travel together in ListaDt, where
        ' the name is the only thing that labels each one.
        DtDifusores.TableName = "Difusor"
        DtCompuerta.TableName = "Compuerta"
        DtPlenum.TableName = "Plenum"
        Dtfiltro.TableName = "Filtro"
        DtAcc.TableName = "Acc"

        ' One connection serves every lookup below and is closed after the accessory query or when
        ' a lookup fails.
        ' The selected columns depend on My.Settings.Marca, and a price column is added only when
        ' PreciosSIG is set.
        dBConnection.Open()
        Try

        'Definimos la redacción llave
        CadenaSQLBase = "SELECT " & IIf(My.Settings.Marca = "Daldera", "COD_CLIENTE, DESC1_CLIENTE, DESC2_CLIENTE", "COD_COMP_AF, COD_AF, REF_AF") & IIf(My.Settings.PreciosSIG, IIf(My.Settings.Marca = "Daldera", ", PRECIO_UNIT", ", PRECIO_UNIT_FG"), "")

        'Buscamos la puntera en el caso de los difusores
        CadenaSQL = CadenaSQLBase & " FROM Tarifa_OV " & _
            "WHERE L=" & Parametros_Retorno.Longitud_Nominal_Retorno & IIf(Not Plantilla_Retorno.Altura_Desactivada_Retorno, " AND H=" & Parametros_Retorno.Altura_Nominal_Retorno, "") & _
            " AND COD_EFLOW_DIF=" & Plantilla_Retorno.Id_Tarifa_Retorno
        ' The exact lookup matches nominal length, plus nominal height unless height is disabled
        ' on the template, and the diffuser tariff id. For example, L=600, H=300 with height
        ' enabled gives WHERE L=600 AND H=300 AND COD_EFLOW_DIF=id.
        DesAdap = New OleDbDataAdapter(CadenaSQL, dBConnection)
        DesAdap.Fill(DtDifusores)
        If DtDifusores.Rows.Count < 1 Then
            'No hemos encontrado, buscamos un fictício
            CadenaSQL = CadenaSQLBase & " FROM Tarifa_OV " & _
                "WHERE L=" & 999 & IIf(Not Plantilla_Retorno.Altura_Desactivada_Retorno, " AND H=" & 999, "") & _
                " AND COD_EFLOW_DIF=" & Plantilla_Retorno.Id_Tarifa_Retorno
            ' Fill appends to the same table, which is still empty at this point, so fallback rows
            ' never mix with exact-match rows.
            DesAdap = New OleDbDataAdapter(CadenaSQL, dBConnection)
            DesAdap.Fill(DtDifusores)
            If DtDifusores.Rows.Count < 1 Then
                'No hemos encontrado, buscamos COD_EFLOW_DIF = 991 / 992
                CadenaSQL = CadenaSQLBase & " FROM Tarifa_OV " & _
                    "WHERE COD_EFLOW_DIF=99" & IIf(Plantilla_Retorno.Tipo_Difusion_Retorno = "Rejillas", 1, 2)
                ' This lookup ignores size. The code is built by appending a digit to the literal
                ' 99, giving 991 when Tipo_Difusion_Retorno is "Rejillas" and 992 otherwise. If
                ' this also returns nothing, DtDifusores stays empty and the handler ends with the
                ' not-found message.
                DesAdap = New OleDbDataAdapter(CadenaSQL, dBConnection)
                DesAdap.Fill(DtDifusores)
            End If
        End If

        '########################################################################
        'Buscamos la puntera en el caso de las compuertas
        COD_AF_Basico = (Parametros_Retorno.Compuerta_Seleccionada.Id_Compuerta = 6 Or Parametros_Retorno.Compuerta_Seleccionada.Id_Compuerta = 15 Or Parametros_Retorno.Compuerta_Seleccionada.Id_Compuerta = 16 Or Parametros_Retorno.Compuerta_Seleccionada.Id_Compuerta = 17)
        ' The damper cascade runs only when Id_Compuerta is none of 1, 6, 15, 16 or 17. Otherwise
        ' DtCompuerta stays empty and is later left out of ListaDt.
        If Parametros_Retorno.Compuerta_Seleccionada.Id_Compuerta <> 1 And Not COD_AF_Basico Then
            CadenaSQL = CadenaSQLBase & " FROM Tarifa_OV " & _
                "WHERE L=" & Parametros_Retorno.Longitud_Nominal_Retorno & IIf(Not Plantilla_Retorno.Altura_Desactivada_Retorno, " AND H=" & Parametros_Retorno.Altura_Nominal_Retorno, "") & _
                " AND COD_EFLOW_COMP=" & Parametros_Retorno.Compuerta_Seleccionada.Id_Tarifa
            DesAdap = New OleDbDataAdapter(CadenaSQL, dBConnection)
            DesAdap.Fill(DtCompuerta)
            If DtCompuerta.Rows.Count < 1 Then
                'No hemos encontrado, buscamos un fictício
                CadenaSQL = CadenaSQLBase & " FROM Tarifa_OV " & _
                    "WHERE L=" & 999 & IIf(Not Plantilla_Retorno.Altura_Desactivada_Retorno, " AND H=" & 999, "") & _
                    " AND COD_EFLOW_COMP=" & Parametros_Retorno.Compuerta_Seleccionada.Id_Tarifa
                DesAdap = New OleDbDataAdapter(CadenaSQL, dBConnection)
                DesAdap.Fill(DtCompuerta)
                If DtCompuerta.Rows.Count < 1 Then
                    'No hemos encontrado, buscamos COD_EFLOW_COMP = 99
                    CadenaSQL = CadenaSQLBase & " FROM Tarifa_OV " & _
                        "WHERE COD_EFLOW_COMP=" & 99
                    ' This last step ignores size and the selected damper, matching only the
                    ' literal code 99.
                    DesAdap = New OleDbDataAdapter(CadenaSQL, dBConnection)
                    DesAdap.Fill(DtCompuerta)
                End If
            End If
        End If

        '########################################################################
        'Buscamos la puntera en el caso de los plenums
        If Parametros_Retorno.Plenum_Seleccionado.Id_Plenum <> 1 Then
            ' The plenum cascade is skipped when Id_Plenum is 1. The same test later sets Existe
            ' for the accessory filter.
            CadenaSQL = CadenaSQLBase & " FROM Tarifa_OV " & _
                "WHERE L=" & Parametros_Retorno.Longitud_Nominal_Retorno & IIf(Not Plantilla_Retorno.Altura_Desactivada_Retorno, " AND H=" & Parametros_Retorno.Altura_Nominal_Retorno, "") & _
                " AND COD_EFLOW_PLEN=" & Parametros_Retorno.Plenum_Seleccionado.Id_Tarifa
            DesAdap = New OleDbDataAdapter(CadenaSQL, dBConnection)
            DesAdap.Fill(DtPlenum)
            If DtPlenum.Rows.Count < 1 Then
                'No hemos encontrado, buscamos un fictício
                CadenaSQL = CadenaSQLBase & " FROM Tarifa_OV " & _
                    "WHERE L=" & 99 & IIf(Not Plantilla_Retorno.Altura_Desactivada_Retorno, " AND H=" & 99, "") & _
                    " AND COD_EFLOW_PLEN=" & Parametros_Retorno.Plenum_Seleccionado.Id_Tarifa
                DesAdap = New OleDbDataAdapter(CadenaSQL, dBConnection)
                DesAdap.Fill(DtPlenum)
                If DtPlenum.Rows.Count < 1 Then
                    'No hemos encontrado, buscamos COD_EFLOW_PLEN = 99
                    CadenaSQL = CadenaSQLBase & " FROM Tarifa_OV " & _
                        "WHERE COD_EFLOW_PLEN=" & 99
                    DesAdap = New OleDbDataAdapter(CadenaSQL, dBConnection)
                    DesAdap.Fill(DtPlenum)
                End If
            End If
        End If

        '########################################################################
        'Buscamos la puntera en el caso del filtro
        If Parametros_Retorno.Filtro_Seleccionado.Id_Filtro <> 1 Then
            ' The filter uses the same three-step cascade as the damper and is skipped when
            ' Id_Filtro is 1.
            CadenaSQL = CadenaSQLBase & " FROM Tarifa_OV " & _
                "WHERE L=" & Parametros_Retorno.Longitud_Nominal_Retorno & IIf(Not Plantilla_Retorno.Altura_Desactivada_Retorno, " AND H=" & Parametros_Retorno.Altura_Nominal_Retorno, "") & _
                " AND COD_EFLOW_FILTRO=" & Parametros_Retorno.Filtro_Seleccionado.Id_Tarifa
            DesAdap = New OleDbDataAdapter(CadenaSQL, dBConnection)
            DesAdap.Fill(Dtfiltro)
            If Dtfiltro.Rows.Count < 1 Then
                'No hemos encontrado, buscamos un fictício
                CadenaSQL = CadenaSQLBase & " FROM Tarifa_OV " & _
                    "WHERE L=" & 999 & IIf(Not Plantilla_Retorno.Altura_Desactivada_Retorno, " AND H=" & 999, "") & _
                    " AND COD_EFLOW_FILTRO=" & Parametros_Retorno.Filtro_Seleccionado.Id_Tarifa
                DesAdap = New OleDbDataAdapter(CadenaSQL, dBConnection)
                DesAdap.Fill(Dtfiltro)
                If Dtfiltro.Rows.Count < 1 Then
                    'No hemos encontrado, buscamos COD_EFLOW_FILTRO = 99
                    CadenaSQL = CadenaSQLBase & " FROM Tarifa_OV " & _
                        "WHERE COD_EFLOW_FILTRO=" & 99
                    DesAdap = New OleDbDataAdapter(CadenaSQL, dBConnection)
                    DesAdap.Fill(Dtfiltro)
                End If
            End If
        End If

        '########################################################################
        'Buscamos la puntera en el caso de los accesorios
        Existe = (Parametros_Retorno.Plenum_Seleccionado.Id_Plenum <> 1)
        ' An L=0 or H=0 row matches any size, so generic accessories are returned together with
        ' size-specific ones. Height is filtered here even when the template disables it, and
        ' CANT_ACC is added to the selected columns.
        CadenaSQL = CadenaSQLBase & ", CANT_ACC FROM Tarifa_OV " & _
            "WHERE (L=" & Parametros_Retorno.Longitud_Nominal_Retorno & " OR L=0) AND (H=" & Parametros_Retorno.Altura_Nominal_Retorno & " OR H=0) AND (COD_EFLOW_ACCMONTAJE="
        ' With an empty Lista_Acc no accessory query is sent and DtAcc stays empty.
        If Plantilla_Retorno.Lista_Acc.Count >= 1 Then
            CadenaSQL &= Plantilla_Retorno.Lista_Acc(0).Id_Tarifa
            For i = 1 To Plantilla_Retorno.Lista_Acc.Count - 1
                ' The first accessory is always included, and each later one is included only when
                ' its CompatiblePlenum differs from Existe. For example, with a plenum selected
                ' (Existe True), an accessory with CompatiblePlenum False is added and one with
                ' True is skipped.
                If Existe <> Plantilla_Retorno.Lista_Acc(i).CompatiblePlenum Then CadenaSQL &= " OR COD_EFLOW_ACCMONTAJE=" & Plantilla_Retorno.Lista_Acc(i).Id_Tarifa
            Next
            CadenaSQL &= ")"
            DesAdap = New OleDbDataAdapter(CadenaSQL, dBConnection)
            DesAdap.Fill(DtAcc)
        End If

        Finally
        'Cerramos la conexión
        dBConnection.Close()
        End Try

        'Renombramos las columnas de las DataTable al estándar esperado
        MiImpulsion.RenombrarColumnas(DtDifusores)
        ' Renaming runs on every table, empty ones included, after the connection has been closed.
        MiImpulsion.RenombrarColumnas(DtCompuerta)
        MiImpulsion.RenombrarColumnas(Dtfiltro)
        MiImpulsion.RenombrarColumnas(DtPlenum)
        MiImpulsion.RenombrarColumnas(DtAcc)

        'Pasamos las tablas a lista para que sea compatible con la clase de Producto OV
        If DtDifusores.Rows.Count > 0 Then
            ' The diffuser table is mandatory and goes first. The others follow in the order
            ' damper, filter, plenum, accessories, which differs from the query order, and each is
            ' added only if it has rows.
            ListaDt.Add(DtDifusores)
            If DtCompuerta.Rows.Count > 0 Then ListaDt.Add(DtCompuerta)
            If Dtfiltro.Rows.Count > 0 Then ListaDt.Add(Dtfiltro)
            If DtPlenum.Rows.Count > 0 Then ListaDt.Add(DtPlenum)
            If DtAcc.Rows.Count > 0 Then ListaDt.Add(DtAcc)

            'Mostramos el switch para definir el producto
            Dim DefinirProducto As New Form_SeleccionarProductoOV(ListaDt, False)
            ' Show opens the selection form without blocking, so this handler returns at once.
            DefinirProducto.Show()
        Else
            MsgBox("Le produit sélectionné n'apparait pas dans la liste de prix")
        End If
    End Sub

    Private Sub ComboBox_DropDown(sender As Object, e As EventArgs) Handles Altura_Nominal_ComboBox.DropDown, Longitud_Nominal_ComboBox.DropDown, Compuerta_ComboBox.DropDown, Filtro_ComboBox.DropDown, Plenum_ComboBox.DropDown
        Dim Selection As MsgBoxResult
        ' When no articles are defined, the combo opens normally and this handler does nothing.
        If Parametros_Retorno.Articulo_Daldera_Definido Then
            Selection = MsgBox(Texto_EliminarArticulos(ValorIdioma), MsgBoxStyle.YesNo)
            If Selection = MsgBoxResult.Yes Then 'LIMPIAR ARTICULOS
                Parametros_Retorno.Articulo_Daldera_Definido = False
                Parametros_Retorno.ListaArticulos.Clear()
                ' Refreshing here resets the cart label to red with 0 and switches the tooltips to
                ' the no-selection text.
                Actualizar_DefinicionProducto()
            Else
                ' Declining keeps the articles. The combo is remembered so that Timer1 can close
                ' its list once the list reports itself open.
                Combo = CType(sender, System.Windows.Forms.ComboBox)
                Timer1.Enabled = True
            End If
        End If
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' The timer keeps ticking until the stored combo is dropped down. It then closes it, stops
        ' itself and clears Combo so that the next refusal starts fresh.
        If Combo.DroppedDown Then
            Combo.DroppedDown = False
            Timer1.Enabled = False
            Combo = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the cart indicator from the current article list. It must be called after
    ''' ListaArticulos or Articulo_Daldera_Definido changes, as the combo handler does after
    ''' clearing.
    ''' </summary>
    Public Sub Actualizar_DefinicionProducto()
        Dim Cadena As String = ""
        If Parametros_Retorno.Articulo_Daldera_Definido Then
            Label_Carrito.ForeColor = Color.Green
            Dim Cantidad As Integer = 0
            ' The label shows the total quantity, not the number of lines. For example, articles
            ' with quantities 2 and 3 give 5.
            For Each ArticuloDaldera In Parametros_Retorno.ListaArticulos
                Cantidad += ArticuloDaldera.Cantidad
            Next
            Label_Carrito.Text = Cantidad

            For i = 0 To Parametros_Retorno.ListaArticulos.Count - 1
                With Parametros_Retorno.ListaArticulos.Item(i)
                    ' Each article becomes one tooltip line, separated by newlines after the
                    ' first, for example "2 x DESC1 DESC2 (COD)".
                    Cadena &= IIf(i <> 0, vbNewLine, "") & .Cantidad & " x " & .DESC1 & " " & .DESC2 & " (" & .COD & ")"
                End With
            Next
            ToolTip_Articulo.ToolTipTitle = Texto_TituloArticulos(ValorIdioma)
        Else
            Label_Carrito.ForeColor = Color.Red
            Label_Carrito.Text = 0
            Cadena = Texto_ArticulosSinSeleccionar(ValorIdioma)
            ToolTip_Articulo.ToolTipTitle = ""
        End If

        ' The same text is attached to all four cart-related controls, so hovering any of them
        ' shows the same list.
        ToolTip_Articulo.SetToolTip(Articulo_Panel, Cadena)
        ToolTip_Articulo.SetToolTip(Label_Carrito, Cadena)
        ToolTip_Articulo.SetToolTip(DefinirProductoOV_Button, Cadena)
        ToolTip_Articulo.SetToolTip(Carrito_Pb, Cadena)
    End Sub
End Class
