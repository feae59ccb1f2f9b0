' Keeps the product definition shown on the form in step with Parametros_Impulsion's article list
' and renames the columns of a product table. Opening any of five combo boxes while articles are
' defined asks whether to discard them. A yes clears the list and refreshes the cart label and
' tooltips through Actualizar_DefinicionProducto. A no hands the combo to Timer1, which closes its
' dropdown on a later tick.
Imports System.Runtime.InteropServices, System.Threading, System.Globalization, Microsoft.Office.Interop, System.IO
Imports VB = Microsoft.VisualBasic

Partial Public Class Form_Impulsion
    Inherits System.Windows.Forms.Form

    Public Sub RenombrarColumnas(ByVal tabla As DataTable)
        ' Names are assigned by column ordinal, so the table may have at most five columns.
        Dim NombreColumnas() As String = {"Référence", "Description_1", "Description_2", "Prix Unitaire ExWork", "Quant/dif"} 'Formamos una array con los nuevos nombres de columnas.

        ' Without price access, the fourth column takes the quantity name instead of the price
        ' name.
        If My.Settings.PreciosSIG = False Then NombreColumnas(3) = NombreColumnas(4) 'Si el usuario NO tiene acceso a los precios, cambiamos de columna.

        For Each Columna As DataColumn In tabla.Columns ' Renombramos cada columna con su nuevo nombre.
            Columna.ColumnName = NombreColumnas(Columna.Ordinal)
        Next

    End Sub


    Private Sub ComboBox_DropDown(sender As Object, e As EventArgs) Handles Longitud_Nominal_ComboBox.DropDown, Altura_Nominal_ComboBox.DropDown, Filtro_ComboBox.DropDown, Plenum_ComboBox.DropDown, Compuerta_ComboBox.DropDown

        If Parametros_Impulsion.Articulo_Daldera_Definido = True Then 'Si hay articulos ya definidos, advertimos que se va a perder la definición del producto.
            If MsgBox(Texto_EliminarArticulos(ValorIdioma), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Parametros_Impulsion.Articulo_Daldera_Definido = False

                Parametros_Impulsion.ListaArticulos.Clear()
                Actualizar_DefinicionProducto()
            Else
                ' The dropdown is already opening during this event, so closing is left to Timer1
                ' through the shared Combo field.
                Combo = sender
                Timer1.Enabled = True
            End If
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' The timer keeps ticking until the list is actually open, and only then closes it and
        ' stops.
        If Combo.DroppedDown = True Then
            Combo.DroppedDown = False
            Timer1.Enabled = False
            Combo = Nothing
        End If
    End Sub

    Sub Actualizar_DefinicionProducto()

        Dim Texto As String
        Dim n, Unidades As Integer

        Texto = ""

        If Parametros_Impulsion.Articulo_Daldera_Definido = True Then


            Label_Carrito.ForeColor = Color.Green
            Unidades = 0

            ' The label shows total units, not article count: quantities 2 and 3 give 5.
            For Each Articulo In Parametros_Impulsion.ListaArticulos

                Unidades = Articulo.Cantidad + Unidades

            Next

            Label_Carrito.Text = Unidades

            ' Each article after the first starts on a new line, giving text like "2 x DESC1 DESC2
            ' (COD)".
            For n = 0 To Parametros_Impulsion.ListaArticulos.Count - 1 'Bucle para escribir un texto explicativo, con los articulos que se han seleccionado
                With Parametros_Impulsion.ListaArticulos(n)
                    Texto = Texto & IIf(n <> 0, vbNewLine, "") & .Cantidad & " x " & .DESC1 & " " & .DESC2 & " (" & .COD & ")"
                End With
            Next
            ToolTip_Articulo.ToolTipTitle = Texto_TituloArticulos(ValorIdioma)


        Else
            Label_Carrito.ForeColor = Color.Red
            Label_Carrito.Text = 0

            Texto = Texto_ArticulosSinSeleccionar(ValorIdioma)
            ToolTip_Articulo.ToolTipTitle = ""

        End If

        ' All four controls share one tooltip text, so any of them shows the same summary.
        ToolTip_Articulo.SetToolTip(Articulo_Panel, Texto)
        ToolTip_Articulo.SetToolTip(Label_Carrito, Texto)
        ToolTip_Articulo.SetToolTip(DefinirProductoOV_Button, Texto)
        ToolTip_Articulo.SetToolTip(Carrito_Pb, Texto)
    End Sub

End Class
