''' <summary>
''' Lets the user pick which zone rooms, supply and return, go into the printed project report, and
''' then fills the report's results table. Rellenar_Tabla builds the Tabla grid from Proyecto, with
''' one checkable row per active supply or return of each room. Button_Imprimir_Click saves the
''' preferences to My.Settings and clears Tabla_Resultados. It then maps each checked row back to
''' its zone and room through the hidden index columns and runs the insert command from
''' Imprimir_Local for it, before opening Imprimir_All. The main window Principal stays disabled
''' from Load until FormClosed.
''' </summary>
Public Class Form_Print

    ''' <summary>
    ''' Backing table of DataGridView1. Rellenar_Tabla rebuilds it, and the select-all buttons edit
    ''' its rows directly so the bound grid shows the change.
    ''' </summary>
    Dim Tabla As New DataTable

    Private Sub CambiarIdioma()

        ' Each caption is looked up by the current ValorIdioma, so this has to run before the form
        ' is shown for the texts to appear in the chosen language.
        Me.Text = Titulo_Imprimir_Proyecto_Completo(ValorIdioma)
        Label_TituloPreferencias.Text = Label_Titulo_Preferencias(ValorIdioma)
        Label_TituloLocales.Text = Label_Titulo_Seleccionar_Locales(ValorIdioma)

        Button_Seleccionar_Todo.Text = Label_Button_Seleccionar_Todo(ValorIdioma)
        Button_Deseleccionar_Todo.Text = Label_Button_Deseleccionar_Todo(ValorIdioma)
        Button_Imprimir.Text = Imprimir_Texto(ValorIdioma)
        TipoInforme_GroupBox.Text = Titulo_tipoInforme(ValorIdioma)
        InformeNormal_RadioButon.Text = Titulo_InformeNomral(ValorIdioma)
        InformeAmpliado_RadioButton.Text = Titulo_InformeAmpliado(ValorIdioma)
        GroupBox_Proyecto.Text = Titulo_GrupoProyecto(ValorIdioma)
        CheckBox_Proyecto.Text = Titulo_ImprimirProyecto(ValorIdioma)
        CheckBox_Listado.Text = Titulo_ImprimirListado(ValorIdioma)
        Unidad_GroupBox.Text = Titulo_UnidadSonora(ValorIdioma)
        GroupBox_Velocidad.Text = Titulo_Velocidad(ValorIdioma)
        RadioButton_Vmax.Text = Titulo_Vmax(ValorIdioma)
        RadioButton_Vres.Text = Titulo_Vres(ValorIdioma)

    End Sub

    Private Sub Actualizar_Formulario()

        ' Each option pair is set as X and Not X, so exactly one button of each radio pair starts
        ' checked.
        With My.Settings

            InformeAmpliado_RadioButton.Checked = .Informe_Impulsion_Ampliado
            InformeNormal_RadioButon.Checked = Not .Informe_Impulsion_Ampliado

            CheckBox_Proyecto.Checked = .Imprimir_Proyecto
            CheckBox_Listado.Checked = .Imprimir_Listado

            NR_RadioButton.Checked = .Print_Proyecto_NR
            dBA_RadioButton.Checked = Not .Print_Proyecto_NR

            RadioButton_Vmax.Checked = .Vmax_Activado
            RadioButton_Vres.Checked = Not .Vmax_Activado

            ' The velocity choice is hidden for the extended report, the same rule
            ' InformeAmpliado_RadioButton_CheckedChanged keeps while the form is open.
            GroupBox_Velocidad.Visible = Not .Informe_Impulsion_Ampliado

        End With

    End Sub


    Private Sub Rellenar_Tabla()

        ' Reset drops columns as well as rows, so the fixed column positions used below hold on
        ' every call.
        Tabla.Reset()

        'Definición de columnas del DataTable

        Dim Numero_Columnas As Integer = 0

        ' Columns 0 to 7 are the checkbox, zone, room, type, flow, diffuser count, diffuser and
        ' pressure drop, named by index from the language table.
        For Numero_Columnas = 0 To 7

            Tabla.Columns.Add()
            Tabla.Columns(Numero_Columnas).ColumnName = Nombre_Columnas_Proyecto_Imprimir(ValorIdioma, Numero_Columnas)


        Next


        Tabla.Columns.Add()

        ' Only the column title follows Print_Proyecto_Lp here; the value written into it is
        ' chosen per row from the same setting.
        If My.Settings.Print_Proyecto_Lp = True Then

            Tabla.Columns(8).ColumnName = "Lp"

        Else

            Tabla.Columns(8).ColumnName = "Lw"

        End If


        'Añadimos una columna de identificador de zona y de local
        Tabla.Columns.Add()

        ' The zone and room positions let the print handler find the original objects again
        ' without matching names.
        Tabla.Columns(9).ColumnName = "Id_Zona"
        Tabla.Columns.Add()
        Tabla.Columns(10).ColumnName = "Id_Local"

        ' Typing column 0 as Boolean makes the grid draw it as a checkbox.
        Tabla.Columns(0).DataType = System.Type.GetType("System.Boolean")

        ' A room gives a supply row and then a return row when both are active, one when only one
        ' is, and none otherwise.
        For Each zona As Estructura_Zona In Proyecto.Lista_Zonas
            For Each local As Estructura_Local In zona.Listado_Locales

                With local

                    If .Impulsion_Activa = True Then

                        ' Rows.Add() appends an empty row, which is then taken back as the last
                        ' row and filled cell by cell.
                        Tabla.Rows.Add()
                        Dim Fila As DataRow = Tabla.Rows(Tabla.Rows.Count - 1)

                        ' Every row starts checked, so by default the whole project is printed.
                        Fila(0) = True
                        Fila(1) = zona.Nombre_Zona
                        Fila(2) = .Nombre_Local
                        ' The print handler compares this cell with Impulsion_Texto to tell supply
                        ' from return, so both must use the same localized text.
                        Fila(3) = Impulsion_Texto(ValorIdioma)
                        ' Math.Round rounds half to even, so 1234.6 gives "1235 m3/h" and 2.5
                        ' gives "2 m3/h".
                        Fila(4) = Math.Round(.Q_Total, 0) & " m3/h"
                        Fila(5) = .Parametros_Impulsion_Local.N_Difusores_Impulsion
                        Dim Dimensiones As String = .Parametros_Impulsion_Local.Longitud_Nominal & " x " & .Parametros_Impulsion_Local.Altura_Nominal
                        ' When the template has height disabled, only the length is shown, so "600
                        ' x 300" becomes "600".
                        If .Plantilla_Impulsion_Local.Altura_Desactivada = True Then Dimensiones = .Parametros_Impulsion_Local.Longitud_Nominal
                        Fila(6) = .Plantilla_Impulsion_Local.Referencia & " " & Dimensiones
                        Fila(7) = dP_Limitado(.Resultados_Impulsion_Local.dP(0), .Plantilla_Impulsion_Local.Tipo_Difusion)
                        Dim L_Impulsion As Single

                        ' Four cases pick the level: Lw or Lp by Print_Proyecto_Lp, then dBA or NR
                        ' by Print_Proyecto_NR. For example, Lp off and NR on gives Lw_NR(0).
                        If My.Settings.Print_Proyecto_Lp = False Then

                            If My.Settings.Print_Proyecto_NR = False Then

                                L_Impulsion = .Resultados_Impulsion_Local.Lw_dBA_Total(0)

                            Else

                                L_Impulsion = .Resultados_Impulsion_Local.Lw_NR(0)

                            End If

                        Else

                            If My.Settings.Print_Proyecto_NR = False Then

                                L_Impulsion = .Resultados_Impulsion_Local.Lp_dBA_Total(0)

                            Else

                                L_Impulsion = .Resultados_Impulsion_Local.Lp_NR(0)

                            End If

                        End If

                        Fila(8) = LwA_Limitado(L_Impulsion)
                        Fila(9) = Proyecto.Lista_Zonas.IndexOf(zona)
                        Fila(10) = zona.Listado_Locales.IndexOf(local)

                    End If

                    'Añadimos las filas de retorno:

                    If .Retorno_Activo = True Then

                        ' Return rows use the same column layout as supply rows, taken from the
                        ' return parameters, template and results.
                        Tabla.Rows.Add()

                        Dim Fila As DataRow = Tabla.Rows(Tabla.Rows.Count - 1)

                        Fila(0) = True
                        Fila(1) = zona.Nombre_Zona
                        Fila(2) = .Nombre_Local
                        Fila(3) = Retorno_Texto(ValorIdioma)
                        Fila(4) = Math.Round(.Q_Total_Retorno, 0) & " m3/h"
                        Fila(5) = .Parametros_Retorno_Local.Numero_Difusores_Retorno
                        Dim Dimensiones As String = .Parametros_Retorno_Local.Longitud_Nominal_Retorno & " x " & .Parametros_Retorno_Local.Altura_Nominal_Retorno
                        If .Plantilla_Retorno_Local.Altura_Desactivada_Retorno = True Then Dimensiones = .Parametros_Retorno_Local.Longitud_Nominal_Retorno
                        Fila(6) = .Plantilla_Retorno_Local.Referencia_retorno & " " & Dimensiones
                        Fila(7) = dP_Limitado(.Resultados_Retorno_Local.dP_Retorno(0), .Plantilla_Retorno_Local.Tipo_Difusion_Retorno)
                        Dim L_Retorno As Single

                        If My.Settings.Print_Proyecto_Lp = False Then

                            If My.Settings.Print_Proyecto_NR = False Then

                                L_Retorno = .Resultados_Retorno_Local.Lw_dBA_Total_Retorno(0)

                            Else

                                L_Retorno = .Resultados_Retorno_Local.Lw_NR_Retorno(0)

                            End If

                        Else

                            If My.Settings.Print_Proyecto_NR = False Then

                                L_Retorno = .Resultados_Retorno_Local.Lp_dBA_Retorno(0)

                            Else

                                L_Retorno = .Resultados_Retorno_Local.Lp_NR_Retorno(0)

                            End If

                        End If

                        Fila(8) = LwA_Limitado(L_Retorno)
                        Fila(9) = Proyecto.Lista_Zonas.IndexOf(zona)
                        Fila(10) = zona.Listado_Locales.IndexOf(local)
                    End If
                End With
            Next
        Next

        If Proyecto.Zonas_Activadas = False Then

            ' Removing the zone-name column shifts every later column down by one: the type text
            ' moves from 3 to 2, Id_Zona from 9 to 8 and Id_Local from 10 to 9.
            ' Button_Imprimir_Click reads the cells by these shifted positions, so the column
            ' order here and there must change together. It is removed before binding, because
            ' Mono's grid does not follow a column removed from a bound table.
            Tabla.Columns.RemoveAt(1)

        End If

        DataGridView1.DataSource = Tabla

        ' The columns are hidden by name, so this works whether or not the zone column was removed
        ' above.
        DataGridView1.Columns("Id_Zona").Visible = False
        DataGridView1.Columns("Id_Local").Visible = False

        ' Column 0 is the one cell the user edits, to include or skip a row.
        DataGridView1.Columns(0).ReadOnly = False

        ' Only the checkbox column stays editable. The last column, Id_Local, is hidden and left
        ' as it is.
        For i As Integer = 1 To Tabla.Columns.Count - 2

            DataGridView1.Columns(i).ReadOnly = True

        Next

    End Sub

    ''' <summary>
    ''' The table is filled only after the captions and settings are applied and the form is shown.
    ''' </summary>
    Private Sub Form_Print_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Deshabilitamos el formulario principal
        Principal.Enabled = False

        CambiarIdioma()

        Actualizar_Formulario()

        Me.Show()

        Rellenar_Tabla()

    End Sub

    Private Sub Button_Imprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Imprimir.Click

        ' Settings are saved first, so the report and the next opening of this form see the
        ' choices just made.
        GuardarPreferencias()

        Actualizar_Tabla_Access()
        Actualizar_Tabla_Access_Especificacion()

        'Limpiamos la tabla de resultados:
        Dim Borrado As String = "DELETE * FROM Tabla_Resultados"
        Dim DbBorrado_Command As OleDb.OleDbCommand
        DbBorrado_Command = New OleDb.OleDbCommand(Borrado, dBConnection)
        Dim Impulsion As Imprimir_All
        ' One open connection serves the delete and every insert. Finally closes it even when a
        ' command throws, and then Imprimir_All is not opened.
        dBConnection.Open()
        Try
        DbBorrado_Command.ExecuteNonQuery()

        Dim DbCommand As OleDb.OleDbCommand
        Dim Local As Estructura_Local
        Dim Numero_Local As Integer = 0


        For Each fila As DataGridViewRow In DataGridView1.Rows

            ' Unchecked rows are skipped, so a print with nothing checked leaves Tabla_Resultados
            ' empty.
            If fila.Cells(0).Value = True Then

                Dim Zona_Actual As Estructura_Zona
                Dim Numero_Zona As Integer = 0
                Dim Impulsion_Activo As Boolean = False

                'Hay que hacer esta comprobación porque si están las zonas activadas, la columna Id_Zona pasa a estar en la posición 9 y Id_Local pasa a estar en la posición 10
                If Proyecto.Zonas_Activadas = True Then

                    Numero_Zona = fila.Cells(9).Value
                    Numero_Local = fila.Cells(10).Value


                    ' Any type text other than the supply label is treated as return.
                    If fila.Cells(3).Value = Impulsion_Texto(ValorIdioma) Then

                        Impulsion_Activo = True

                    End If

                Else

                    Numero_Zona = fila.Cells(8).Value
                    Numero_Local = fila.Cells(9).Value


                    If fila.Cells(2).Value = Impulsion_Texto(ValorIdioma) Then

                        Impulsion_Activo = True

                    End If

                End If


                ' The stored positions index straight into Proyecto, so the project must not have
                ' been reordered since Rellenar_Tabla ran.
                Zona_Actual = Proyecto.Lista_Zonas(Numero_Zona)

                Local = Proyecto.Lista_Zonas(Numero_Zona).Listado_Locales(Numero_Local)


                ' The command comes from Imprimir_Local and is run here while the connection is
                ' still open.
                DbCommand = Imprimir_Local(Zona_Actual, Local, Impulsion_Activo)

                DbCommand.ExecuteNonQuery()

            End If

        Next

        Finally
        dBConnection.Close()
        End Try

        ' The report form opens only after the connection is closed and all rows are written.
        Impulsion = New Imprimir_All
        Impulsion.Visible = True

        Me.Close()


    End Sub

    ''' <summary>
    ''' Mirrors Actualizar_Formulario. Only the first button of each exclusive pair is read, since
    ''' its partner is always the opposite. Print_Proyecto_Lp is not written here.
    ''' </summary>
    Private Sub GuardarPreferencias()

        With My.Settings

            .Informe_Impulsion_Ampliado = InformeAmpliado_RadioButton.Checked
            .Imprimir_Proyecto = CheckBox_Proyecto.Checked
            .Imprimir_Listado = CheckBox_Listado.Checked
            .Print_Proyecto_NR = NR_RadioButton.Checked
            .Vmax_Activado = RadioButton_Vmax.Checked

        End With

    End Sub

    ''' <summary>
    ''' Writing to Tabla instead of the grid cells relies on the binding to show the new values.
    ''' </summary>
    Private Sub Button_Seleccionar_Todo_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Seleccionar_Todo.Click

        For Each FilaTabla As DataRow In Tabla.Rows

            FilaTabla(0) = True

        Next

    End Sub

    Private Sub Button_Deseleccionar_Todo_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Deseleccionar_Todo.Click

        For Each FilaTabla As DataRow In Tabla.Rows

            FilaTabla(0) = False

        Next

    End Sub

    Private Sub Form_Print_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Re-enables the main window that Form_Print_Load disabled, whichever way the form was
        ' closed.
        Principal.Enabled = True
    End Sub

    ''' <summary>
    ''' Losing focus closes the form, and FormClosed then hands control back to Principal.
    ''' </summary>
    Private Sub Form_Print_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate

        Me.Close()

    End Sub

    Private Sub Cancelar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelar_Button.Click

        Me.Close()

    End Sub

    Private Sub InformeAmpliado_RadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles InformeAmpliado_RadioButton.CheckedChanged

        ' Keeps the rule from Actualizar_Formulario while the user switches the report type.
        GroupBox_Velocidad.Visible = Not InformeAmpliado_RadioButton.Checked

    End Sub
End Class
