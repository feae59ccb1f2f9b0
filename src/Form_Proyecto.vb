''' <summary>
''' Shows a project summary window with a local-selection form embedded in its left panel and a grid
''' with one row per supply outlet, return outlet or idle local across every zone. Rellenar_Tabla
''' builds the grid from the shared Proyecto object and the print settings. The shared flag
''' FormSeleccion_AbiertoEnProyecto is set on load and cleared on close. While the window is open
''' the main form's caption follows the project name as it is edited. Closing the window, which also
''' happens as soon as it loses focus, re-enables Principal and refreshes its tree, selection and
''' tab.
''' </summary>
Public Class Form_Proyecto

    Private Sub Form_Proyecto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The flag is raised before the selection form is created so that form can tell it is
        ' hosted inside this window.
        FormSeleccion_AbiertoEnProyecto = True
        Dim MiSeleccion As New Form_SeleccionarLocal

        ' A form must stop being top-level before it can be added to another control's Controls
        ' collection; otherwise WinForms throws when adding it.
        MiSeleccion.TopLevel = False
        SplitContainer1.Panel1.Controls.Add(MiSeleccion)
        MiSeleccion.Show()

        Rellenar_Tabla()

        Proyecto_Label.Text = Texto_Proyecto(ValorIdioma)
        Proyecto_TextBox.Text = Proyecto.Nombre_Proyecto
        Me.Text = Titulo_Proyecto(ValorIdioma)
        Button_Imprimir.Text = Imprimir_Texto(ValorIdioma)
    End Sub
    ''' <summary>
    ''' Fires on every keystroke, so the project name and the main window caption stay in step with
    ''' the text box.
    ''' </summary>
    Private Sub Proyecto_TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Proyecto_TextBox.TextChanged
        Proyecto.Nombre_Proyecto = Proyecto_TextBox.Text
        Principal.Text = "e-Flow: " & Proyecto.Nombre_Proyecto
    End Sub

    ''' <summary>
    ''' Undoes the load-time state: re-enables the main form, clears the hosting flag and rebuilds
    ''' the main form's tree, initial selection and tab from the possibly edited project.
    ''' </summary>
    Private Sub Form_Proyecto_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Principal.Enabled = True
        FormSeleccion_AbiertoEnProyecto = False
        MiSeleccion.Actualizar_TreeView()
        MiSeleccion.Seleccion_Inical()
        Principal.Actualizar_Tab()
    End Sub

    ''' <summary>
    ''' Rebuilds the results table from scratch and binds it to the grid, so it can be called again
    ''' after the project changes.
    ''' </summary>
    Public Sub Rellenar_Tabla()
        Dim dataTableResultados As New DataTable
        Dim i, index As Integer
        Dim myRowDif As DataRow
        Dim myRowRet As DataRow
        Dim myRowNingun As DataRow
        Dim TextoDifusores As String
        Dim NivelImpulsion As Single
        Dim NivelRetorno As Single

        dataTableResultados.Clear()

        ' Columns are created without a type, so they hold strings and every value written below
        ' is stored as text.
        For i = 0 To 6
            dataTableResultados.Columns.Add()
            dataTableResultados.Columns(i).ColumnName = Nombre_Columnas_Proyecto(ValorIdioma, i)
        Next

        dataTableResultados.Columns.Add()

        ' Column 7 holds either pressure level (Lp) or power level (Lw), according to the print
        ' setting; the value chosen below must match this header.
        If My.Settings.Print_Proyecto_Lp = True Then
            dataTableResultados.Columns(7).ColumnName = "Lp"
        Else
            dataTableResultados.Columns(7).ColumnName = "Lw"
        End If

        dataTableResultados.Columns.Add()
        dataTableResultados.Columns(8).ColumnName = "Orden"

        ' index is a running 1-based row number across all zones. For example, a first local with
        ' both supply and return active gets rows 1 and 2, and a following idle local gets row 3.
        index = 0
        For Each ZonaIterator In Proyecto.Lista_Zonas
            For Each LocalIterator In ZonaIterator.Listado_Locales


                With LocalIterator

                    'Impulsion
                    If .Impulsion_Activa = True Then

                        dataTableResultados.Rows.Add()
                        myRowDif = dataTableResultados.Rows(dataTableResultados.Rows.Count - 1)
                        myRowDif(0) = ZonaIterator.Nombre_Zona
                        myRowDif(1) = .Nombre_Local
                        myRowDif(2) = Impulsion_Texto(ValorIdioma)
                        myRowDif(3) = Math.Round(.Q_Total, 0) & " m3/h"
                        myRowDif(4) = .Parametros_Impulsion_Local.N_Difusores_Impulsion
                        ' The outlet size reads length x height, such as "600 x 150", or only the
                        ' length when the template has height disabled.
                        TextoDifusores = .Parametros_Impulsion_Local.Longitud_Nominal & " x " & .Parametros_Impulsion_Local.Altura_Nominal
                        If .Plantilla_Impulsion_Local.Altura_Desactivada = True Then
                            TextoDifusores = .Parametros_Impulsion_Local.Longitud_Nominal
                        End If
                        myRowDif(5) = .Plantilla_Impulsion_Local.Referencia & " " & TextoDifusores 'Referencia y Carac
                        myRowDif(6) = dP_Limitado(.Resultados_Impulsion_Local.dP(0), .Plantilla_Impulsion_Local.Tipo_Difusion)
                        ' The two print settings choose one of four result arrays: Lw or Lp, each
                        ' in dBA or NR. Only element 0 of the chosen array is shown.
                        If My.Settings.Print_Proyecto_Lp = False Then
                            If My.Settings.Print_Proyecto_NR = False Then
                                NivelImpulsion = .Resultados_Impulsion_Local.Lw_dBA_Total(0)
                            Else
                                NivelImpulsion = .Resultados_Impulsion_Local.Lw_NR(0)
                            End If
                        Else
                            If My.Settings.Print_Proyecto_NR = False Then
                                NivelImpulsion = .Resultados_Impulsion_Local.Lp_dBA_Total(0)
                            Else
                                NivelImpulsion = .Resultados_Impulsion_Local.Lp_NR(0)
                            End If
                        End If

                        myRowDif(7) = LwA_Limitado(NivelImpulsion)

                        index += 1
                        myRowDif(8) = index
                    End If


                    'Retorno
                    If .Retorno_Activo = True Then

                        dataTableResultados.Rows.Add()
                        myRowRet = dataTableResultados.Rows(dataTableResultados.Rows.Count - 1)
                        myRowRet(0) = ZonaIterator.Nombre_Zona
                        myRowRet(1) = .Nombre_Local
                        myRowRet(2) = Retorno_Texto(ValorIdioma)
                        myRowRet(3) = Math.Round(.Q_Total_Retorno, 0) & " m3/h"
                        myRowRet(4) = .Parametros_Retorno_Local.Numero_Difusores_Retorno
                        TextoDifusores = .Parametros_Retorno_Local.Longitud_Nominal_Retorno & " x " & .Parametros_Retorno_Local.Altura_Nominal_Retorno
                        If .Plantilla_Retorno_Local.Altura_Desactivada_Retorno = True Then
                            TextoDifusores = .Parametros_Retorno_Local.Longitud_Nominal_Retorno
                        End If
                        myRowRet(5) = .Plantilla_Retorno_Local.Referencia_retorno & " " & TextoDifusores
                        myRowRet(6) = dP_Limitado(.Resultados_Retorno_Local.dP_Retorno(0), .Plantilla_Retorno_Local.Tipo_Difusion_Retorno)
                        If My.Settings.Print_Proyecto_Lp = False Then
                            If My.Settings.Print_Proyecto_NR = False Then
                                NivelRetorno = .Resultados_Retorno_Local.Lw_dBA_Total_Retorno(0)
                            Else
                                NivelRetorno = .Resultados_Retorno_Local.Lw_NR_Retorno(0)
                            End If
                        Else
                            If My.Settings.Print_Proyecto_NR = False Then
                                NivelRetorno = .Resultados_Retorno_Local.Lp_dBA_Retorno(0)
                            Else
                                NivelRetorno = .Resultados_Retorno_Local.Lp_NR_Retorno(0)
                            End If
                        End If

                        myRowRet(7) = LwA_Limitado(NivelRetorno)

                        index += 1
                        myRowRet(8) = index
                    End If


                    'Ninguna
                    If .Impulsion_Activa = False And .Retorno_Activo = False Then

                        dataTableResultados.Rows.Add()
                        myRowNingun = dataTableResultados.Rows(dataTableResultados.Rows.Count - 1)
                        myRowNingun(0) = ZonaIterator.Nombre_Zona
                        myRowNingun(1) = .Nombre_Local

                        index += 1
                        myRowNingun(8) = index
                    End If

                End With
            Next
        Next

        ' The zone column is dropped only after filling, because the rows were written by column
        ' position. When zones are off the remaining columns shift one place left.
        If Proyecto.Zonas_Activadas = False Then
            dataTableResultados.Columns.RemoveAt(0)
        End If

        DataGridView1.DataSource = dataTableResultados
    End Sub

    ''' <summary>
    ''' Refreshes the result data with Actualizar_Tabla_Access, empties Tabla_Resultados through the
    ''' shared connection, then opens the print window with LoadOrders(-1, 0).
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Imprimir.Click
        Actualizar_Tabla_Access()

        Dim listAdr As String
        Dim dbCommand As OleDb.OleDbCommand

        listAdr = "DELETE * FROM Tabla_Resultados"
        dbCommand = New OleDb.OleDbCommand(listAdr, dBConnection)
        ' The connection is opened only for this command and closed straight after.
        dBConnection.Open()
        dbCommand.ExecuteNonQuery()
        dBConnection.Close()


        Dim MyImprimir As New Imprimir_All
        MyImprimir.LoadOrders(-1, 0)
        MyImprimir.Visible = True
    End Sub

    Private Sub Aceptar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aceptar_Button.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Any loss of focus closes the window, which runs the FormClosed cleanup above.
    ''' </summary>
    Private Sub Form_Proyecto_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Me.Close()
    End Sub
End Class
