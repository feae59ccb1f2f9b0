' Drives the form that shows and edits the impulsion data of the room held in Local_En_Curso, and
' can play a media file inside Imagen_PictureBox. Actualizar_Formulario is the central refresh. It
' copies the room's template, parameters and results into the shared Plantilla_Impulsion,
' Parametros_Impulsion and Resultados_Impulsion variables. It then lines up the combo boxes with
' the stored selections, runs the calculations, redraws the geometry and calls Cambiar_Idioma
' last. Cambiar_Idioma relabels every control from arrays indexed by ValorIdioma and, when
' impulsion is active, also refreshes the reference, the product definition and the results.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices

Partial Public Class Form_Impulsion
    Inherits System.Windows.Forms.Form


  ''' <summary>
  ''' Sends MCI command strings under the fixed alias "myWav", so only one clip can be open at a
  ''' time, and the return values are not checked.
  ''' </summary>
  Private Sub ReproducirVideo(ByVal Ruta As String)
    Dim nombre As String = "myWav"
    ' Closing the alias first lets a second call reopen "myWav" while a previous clip still holds
    ' that alias.
    mciSendString("close " & nombre, Nothing, 0, 0)
    ' The path is wrapped in quotes so that spaces in it survive MCI parsing, and passing the
    ' picture box handle as parent makes the video render inside that control.
    mciSendString("open " & ControlChars.Quote & Ruta & ControlChars.Quote & " type mpegvideo alias " & nombre & " parent " & Imagen_PictureBox.Handle.ToInt32() & " style child", Nothing, 0, 0)
    ' The video window is sized to the picture box as it is at this moment and does not follow
    ' later resizes.
    mciSendString("put " & nombre & " window at 0 0 " & Imagen_PictureBox.Width & " " & Imagen_PictureBox.Height, Nothing, 0, 0)
    mciSendString("resume " & nombre, Nothing, 0, 0)
    mciSendString("setaudio " & nombre & " volume to 0", Nothing, 0, 0)
  End Sub

  '----------Cargar todos los iconos de la flecha ------------------------------------

  Private Sub Form_Impulsion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Me.Dock = DockStyle.Fill

    ' The images are added in the order of their resource numbers, so any lookup by position in
    ' ListaFlecha depends on this order.
    ListaFlecha.Images.Add(0, My.Resources.Flecha_0)
    ListaFlecha.Images.Add(1, My.Resources.Flecha_1)
    ListaFlecha.Images.Add(2, My.Resources.Flecha_2)
    ListaFlecha.Images.Add(3, My.Resources.Flecha_3)

    ' The tooltip appears as a balloon 250 ms after the pointer rests on a control.
    ToolTip_Articulo.IsBalloon = True
    ToolTip_Articulo.InitialDelay = 250

  End Sub

  '-----------Actualizar idioma ------------------------------------------------


  Public Sub Cambiar_Idioma()
    ' Each text is the entry at index ValorIdioma of its array, so any language value used must
    ' exist in every one of these arrays.
    Label_CaudalTemperatura.Text = Texto_CaudalTemperatura_GroupBox(ValorIdioma)
    Texto_Caudal_Label.Text = Texto_Caudal(ValorIdioma)
    Texto_Potencia_Label.Text = Texto_Potencia(ValorIdioma)
    Titulo_Cantidad.Text = Titulo_Cantidad_Items(ValorIdioma)
    Label_Difusor.Text = Texto_Difusor(ValorIdioma)
    Titulo_Uds_Cantidad.Text = Titulo_Uds_Cantidad_Items(ValorIdioma)
    Me.Text = Titulo_Formulario_Items(ValorIdioma)
    Texto_Referencia_Difusor.Text = Texto_Referencia(ValorIdioma) & " :"
    DefinirProductoOV_Button.Text = Texto_SeleccionarArticulos(ValorIdioma)
    Compuerta_Label.Text = Compuerta_Texto(ValorIdioma)
    Plenum_Label.Text = Plenum_Texto(ValorIdioma)
    Filtro_Label.Text = Filtro_Texto(ValorIdioma)
    Texto_Filas_Label.Text = Titulo_Filas_Items(ValorIdioma)
    Texto_Columnas_Label.Text = Titulo_Columnas_Items(ValorIdioma)
    Texto_Altura_Label.Text = Titulo_Altura_Items(ValorIdioma)
    Disposicion_Label.Text = Titulo_Disposicion_Items(ValorIdioma)
    Label_Ajuste.Text = Titulo_Ajuste_Items(ValorIdioma)
    Posicion_IV_Label.Text = Titulo_Posicion_Items(ValorIdioma)
    Direccion_Label.Text = Titulo_Direcciones_Items(ValorIdioma)
    Texto_Fila_Label.Text = Titulo_Fila_Items(ValorIdioma)
    CheckBox_FlujoTurbulento.Text = Texto_Turbulento(ValorIdioma)
    Horizontal_Label.Text = Texto_Horizontal_rejillas(ValorIdioma)
    Vertical_Label.Text = Texto_Vertical_rejillas(ValorIdioma)

    Label_FichaTecnica.Text = TextoFichasTecnicas(ValorIdioma)
    Label_Resultados.Text = Titulo_Resultados(ValorIdioma)
    Label_DetallesProducto.Text = Titulo_DetallesProducto(ValorIdioma)
    Label_Resultados.Text = Titulo_Resultados(ValorIdioma)

    Label_Q0.Text = Texto_CaudalPorDifusor(ValorIdioma)
    Label_Ak.Text = Texto_Ak(ValorIdioma)
    Label_vk.Text = Texto_Vk(ValorIdioma)
    Label_vres.Text = Texto_Vres(ValorIdioma)
    Label_vmax.Text = Texto_Vmax(ValorIdioma)
    Label_Dtmax.Text = Texto_DTmax(ValorIdioma)
    Label_DeltaP.Text = Texto_Dp(ValorIdioma)
    Label_Lw.Text = Texto_Lw(ValorIdioma)
    Label_Lp.Text = Texto_Lp(ValorIdioma)
    Label_FactordeInduccion.Text = Texto_FactorDeInduccion(ValorIdioma)
    Label_Espectro.Text = Titulo_Espectro(ValorIdioma)
    ' These three calls read the shared impulsion data, so they are made only while impulsion is
    ' active, and results are refreshed in screen mode rather than print mode.
    If Local_En_Curso.Impulsion_Activa Then
      Call ActualizarReferencia_Impulsion()
      Call Actualizar_DefinicionProducto()
      Actualizar_Resultados(False)
    End If

  End Sub

  ''' <summary>
  ''' Cambio is handed to Actualizar_Geometria and Para_Imprimir to Actualizar_Resultados, and every
  ''' other step works on the shared variables set at the top.
  ''' </summary>
  Public Sub Actualizar_Formulario(Optional ByVal Cambio As Boolean = False, Optional ByVal Para_Imprimir As Boolean = False)
    Dim i As Integer, j As Integer
    Dim d As Estructure_Difusor
    Dim contador_fila, contador_col As Integer
    Dim objeto_long, objeto_altura As Object
    Dim contador_compuerta As Estructura_Compuerta
    Dim contador_plenum As Estructura_Plenum
    Dim contador_filtro As Estructura_Filtro
    Dim Parametros As Estructura_Parametros_Impulsion
    If Local_En_Curso.Impulsion_Activa Then
      ' When impulsion is off, the shared variables are cleared so that no template or results
      ' from an earlier room stay in use.
      Plantilla_Impulsion = Local_En_Curso.Plantilla_Impulsion_Local
      Parametros_Impulsion = Local_En_Curso.Parametros_Impulsion_Local
      Resultados_Impulsion = Local_En_Curso.Resultados_Impulsion_Local
      Geometria_Planta_XY_PictureBox.Image = Local_En_Curso.BitMap_Geometria
    Else
      Plantilla_Impulsion = Nothing
      Parametros_Impulsion = Nothing
      Resultados_Impulsion = Nothing
    End If

    Panel_Medidas.Enabled = Local_En_Curso.Impulsion_Activa
    Panel_Medidas.Visible = Local_En_Curso.Impulsion_Activa
    Panel_AjusteGeometriaResultados.Visible = Local_En_Curso.Impulsion_Activa
    Panel_AjusteGeometriaResultados.Enabled = Local_En_Curso.Impulsion_Activa

    ' The article panel needs both an active impulsion and a brand setting other than "Airflow".
    Articulo_Panel.Visible = Local_En_Curso.Impulsion_Activa And Not (My.Settings.Marca = "Airflow")
    Referencia_Label.Text = ""
    If Local_En_Curso.Impulsion_Activa Then
      ' A room with no outlets gets one default outlet, and its rows and columns are spread
      ' evenly, so the geometry steps below always have at least one outlet to place.
      If Local_En_Curso.Difusores.Count = 0 Then
        d = New Estructure_Difusor(Nothing)
        Local_En_Curso.Difusores.Add(d)
        With Parametros_Impulsion
          Distribuir_Filas_Uniformemente()
          Distribuir_Columnas_Uniformemente()
        End With
      End If

      With MiLocal
        .Actualizar_Formulario()
      End With

      With Plantilla_Impulsion
        Longitud_Label.Text = .Longitud_Texto(ValorIdioma)
        Altura_label.Text = .Altura_Texto(ValorIdioma)
        ' The height panel is hidden when the template disables height, and in that case the
        ' nominal height is forced to 0 further down.
        Panel_Altura.Visible = Not (.Altura_Desactivada)
      End With
      With Parametros_Impulsion
        Call Actualizar_Longitud()
        ' A combo box is shown only when the template offers more than one choice, and its label
        ' follows the same visibility.
        Compuerta_ComboBox.Visible = Plantilla_Impulsion.Lista_Compuerta.Count > 1
        Compuerta_Label.Visible = Compuerta_ComboBox.Visible

        Compuerta_ComboBox_RegistrarValor()

        Plenum_ComboBox.Visible = Plantilla_Impulsion.Lista_Plenum.Count > 1
        Plenum_Label.Visible = Plenum_ComboBox.Visible
        Plenum_ComboBox_RegistrarValor()
        Filtro_ComboBox.Visible = Plantilla_Impulsion.Lista_Filtro.Count > 1
        Filtro_Label.Visible = Filtro_ComboBox.Visible
        filtro_ComboBox_RegistrarValor()

        Dim contador As Integer = 0
        Dim Valor_Local As Integer = 0
        ' The loop finds the index of the item equal to the stored nominal length, and the last
        ' match wins. With items 600, 900 and 1200, a stored 900 selects index 1. A stored 750
        ' matches nothing, so index 0 is kept and the stored length becomes 600.
        For Each objeto_long In Longitud_Nominal_ComboBox.Items
          If .Longitud_Nominal = objeto_long Then
            contador = Valor_Local
          End If
          Valor_Local = Valor_Local + 1
        Next
        Longitud_Nominal_ComboBox.SelectedIndex = contador
        .Longitud_Nominal = Longitud_Nominal_ComboBox.SelectedItem

        If Not Plantilla_Impulsion.Altura_Desactivada Then
          Call Actualizar_Altura()
          Dim contador_1 As Integer = 0
          Dim Valor_Local_1 As Integer = 0
          ' Same matching as for the length. An unmatched height falls back to the first item and
          ' overwrites the stored value.
          For Each objeto_altura In Altura_Nominal_ComboBox.Items
            If .Altura_Nominal = objeto_altura Then
              contador_1 = Valor_Local_1
            End If
            Valor_Local_1 = Valor_Local_1 + 1
          Next
          Altura_Nominal_ComboBox.SelectedIndex = contador_1
          .Altura_Nominal = Altura_Nominal_ComboBox.SelectedItem
        Else
          .Altura_Nominal = 0
        End If

        Dim Valor_Local_compuerta As Integer = 0
        Dim contador_compuerta_seleccionada As Integer = 0
        ' The stored damper is matched by Id to its position in the template list. When none is
        ' stored or none matches, index 0 is used, so the first damper becomes the selection.
        If Not (.Compuerta_Seleccionada Is Nothing) Then
          For Each contador_compuerta In Plantilla_Impulsion.Lista_Compuerta
            If .Compuerta_Seleccionada.Id_Compuerta = contador_compuerta.Id_Compuerta Then
              contador_compuerta_seleccionada = Valor_Local_compuerta
            End If
            Valor_Local_compuerta = Valor_Local_compuerta + 1
          Next
        End If
        ' Reassigning from the template list makes the selection point to the template's own
        ' object. ElementAt throws on an empty list, so every template list must hold at least one
        ' entry.
        Parametros_Impulsion.Compuerta_Seleccionada = Plantilla_Impulsion.Lista_Compuerta.ElementAt(contador_compuerta_seleccionada)

        Dim Valor_Local_plenum As Integer = 0
        Dim contador_plenum_seleccionado As Integer = 0
        If Not (.Plenum_Seleccionado Is Nothing) Then
          For Each contador_plenum In Plantilla_Impulsion.Lista_Plenum
            If .Plenum_Seleccionado.Id_Plenum = contador_plenum.Id_Plenum Then
              contador_plenum_seleccionado = Valor_Local_plenum
            End If
            Valor_Local_plenum = Valor_Local_plenum + 1
          Next
        End If
        ' The plenum follows the same Id match with fallback to the first entry.
        Parametros_Impulsion.Plenum_Seleccionado = Plantilla_Impulsion.Lista_Plenum.ElementAt(contador_plenum_seleccionado)

        Dim Valor_Local_filtro As Integer = 0
        Dim Contador_filtro_seleccionado As Integer = 0
        If Not (.Filtro_Seleccionado Is Nothing) Then
          For Each contador_filtro In Plantilla_Impulsion.Lista_Filtro
            If .Filtro_Seleccionado.Id_Filtro = contador_filtro.Id_Filtro Then
              Contador_filtro_seleccionado = Valor_Local_filtro
            End If
            Valor_Local_filtro = Valor_Local_filtro + 1
          Next
        End If
        ' The filter follows the same Id match with fallback to the first entry.
        Parametros_Impulsion.Filtro_Seleccionado = Plantilla_Impulsion.Lista_Filtro.ElementAt(Contador_filtro_seleccionado)


      End With
      ' Calcular_Impulsion runs before Actualizar_Geometria, because geometry, sound levels and
      ' adjustments are built on its output.
      Call Calcular_Impulsion()
      j = Local_En_Curso.Parametros_Impulsion_Local.H_Dif
      i = Local_En_Curso.Parametros_Impulsion_Local.A_LineaY
      contador_col = Local_En_Curso.Parametros_Impulsion_Local.B_ColumnaX
      Call Actualizar_Geometria(Cambio)
      ' The sound levels depend on the critical points, which the outlets just placed determine.
      Call Calcular_Lw()

      Call Actualizar_Ajustes()

      ' The total flow and temperature difference are written before
      ' Calcular_CaudalTemperatura_GroupBox runs, which then works from these values.
      Q_Total_TextBox.Text = Local_En_Curso.Q_Total
      Delta_T_NumericBox.Value = Local_En_Curso.Delta_T
      Call Calcular_CaudalTemperatura_GroupBox()
      ' The veins are reset and then recalculated before the results, so the results reflect the
      ' current layout.
      Inicializar_Venas()
      Calcular_Venas()
      Call Actualizar_Resultados(Para_Imprimir)
      Call Trazar_Lw_PorFreq(False)
      If Local_En_Curso.Impulsion_Activa Then
        ' Drawing is re-enabled before MiLocal.Dibujar, and the picture box is pointed again at
        ' the room's bitmap so it shows the new drawing.
        Desactivar_Dibujo = False
        MiLocal.Dibujar()
        Geometria_Planta_XY_PictureBox.Image = Local_En_Curso.BitMap_Geometria
      End If
    Else
      ' With impulsion off, only the flow and temperature fields are refreshed and the reference
      ' text is cleared.
      Q_Total_TextBox.Text = Local_En_Curso.Q_Total
      Delta_T_NumericBox.Value = Local_En_Curso.Delta_T
      Call Calcular_CaudalTemperatura_GroupBox()
      Referencia_Label.Text = ""
    End If

    ' Labels are set last, and Cambiar_Idioma also refreshes the reference, the product definition
    ' and the results again when impulsion is active.
    Call Cambiar_Idioma()
  End Sub
End Class
