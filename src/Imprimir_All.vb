''' <summary>
''' Displays a print-ready report in a ReportViewer that combines a project summary with a material
''' list. A caller can call LoadOrders before the form loads to force either section on or off;
''' otherwise both sections follow the saved settings. On Load, the form fills four DataSet tables
''' and builds the report's parameter list from settings, project values and text returned by
''' helpers that take ValorIdioma. It then refreshes the viewer. The two visibility flags are the
''' only state that LoadOrders and the Load handler share.
''' </summary>
Public Class Imprimir_All

    ''' <summary>
    ''' Both flags are read from settings when the form is constructed. LoadOrders may overwrite
    ''' them, and the Load handler sends them to the report as Resumen_Visible and Lista_Visible.
    ''' </summary>
    Dim Imprimir_Proyecto As Boolean = My.Settings.Imprimir_Proyecto
    Dim Imprimir_Listado As Boolean = My.Settings.Imprimir_Listado


    'LoadOrders es un SUB que establece si deseo imprimir o no la información del proyecto o del listado de material
    Friend Sub LoadOrders(Optional ByVal Imprimir_Proyecto1 As Integer = 1, Optional ByVal Imprimir_Listado1 As Integer = 1)
        ' Each argument is tri-state: -1 forces the section on, 0 forces it off, and 1 (the
        ' default) rereads the saved setting. Any other value matches no case and leaves the field
        ' as it was. The call only changes the output if it happens before the Load handler runs,
        ' because that handler reads the fields once.
        Select Case Imprimir_Proyecto1
            Case -1
                Imprimir_Proyecto = True
            Case 0
                Imprimir_Proyecto = False
            Case 1
                Imprimir_Proyecto = My.Settings.Imprimir_Proyecto
        End Select
        ' The material list flag uses the same -1, 0 and 1 mapping as the project flag above.
        Select Case Imprimir_Listado1
            Case -1
                Imprimir_Listado = True
            Case 0
                Imprimir_Listado = False
            Case 1
                Imprimir_Listado = My.Settings.Imprimir_Listado
        End Select
    End Sub

    Private Sub Imprimir_All_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The tables are filled before the parameters are set, so the data already holds current
        ' rows when RefreshReport renders at the end of this handler.
        Me.ResultadosTableAdapter.Fill(Me.bdDataSet.Resultados)
        Me.ProyectoTableAdapter.Fill(Me.bdDataSet.Proyecto)
        Me.Tabla_ResultadosTableAdapter.Fill(Me.bdDataSet.Tabla_Resultados)
        Me.EspecificacionTableAdapter.Fill(Me.bdDataSet.Especificacion)

        ' Without this setting, the local report does not render images that are referenced from
        ' outside the report definition.
        Me.ReportViewer1.LocalReport.EnableExternalImages = True


        ' Each name added below must match a parameter declared in the report definition, because
        ' SetParameters raises an error for names the report does not declare.
        Dim parameters As New Generic.List(Of Microsoft.Reporting.WinForms.ReportParameter)


        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("ZonasActivadas", Proyecto.Zonas_Activadas))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("Lp_Activado", My.Settings.Print_Proyecto_Lp))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NR_Activado", My.Settings.Print_Proyecto_NR))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("Vmax_Activado", My.Settings.Vmax_Activado))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("Marca", My.Settings.Marca))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("ValorIdioma", ValorIdioma))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("Informe_Ampliado", My.Settings.Informe_Impulsion_Ampliado))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("Titulo_Informe", TituloInforme(ValorIdioma)))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("RutaLogo", Ruta_Logo))

        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NombreProyecto", TextoProyectoReport(ValorIdioma) + Proyecto.Nombre_Proyecto))
        ' ShortDate follows the current culture's short date pattern, so the printed date format
        ' depends on the machine's regional settings.
        Dim fecha_hoy As String = FormatDateTime(Now, DateFormat.ShortDate).ToString
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("FechaHoy", FechaTexto(ValorIdioma) + fecha_hoy))

        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("Titulo_Resumen", TextoResumenProyecto(ValorIdioma)))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("Resumen_Visible", Imprimir_Proyecto))
        ' When zones are active, the zone title is put in front of the local title, giving text
        ' like "zone title / local title". Titulo_Local is reused further down for the sound
        ' column title once this value has been added.
        Dim Titulo_Local As String = TituloLocal(ValorIdioma)
        If Proyecto.Zonas_Activadas = True Then
            Titulo_Local = TituloZona(ValorIdioma) + " / " + Titulo_Local
        End If
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("TituloZonaLocal", Titulo_Local))

        ' The sound label defaults to Lw and becomes Lp only when the Print_Proyecto_Lp setting is
        ' on.
        Dim Texto_Sonido As String = "Lw"
        If My.Settings.Print_Proyecto_Lp = True Then
            Texto_Sonido = "Lp"
        End If
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("Texto_Sonido", Texto_Sonido))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("TituloModo", TituloModo(ValorIdioma)))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("TituloCantidad", TituloCantidad(ValorIdioma)))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("TituloReferencia", TituloReferencia(ValorIdioma)))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("TituloCaudal", "Q= " + TituloCaudal(ValorIdioma) + " m3/h"))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("TituloPDC", "dP= " + TituloPDC(ValorIdioma) + " Pa"))
        ' There are four combinations. With Lp and NR both on, the title is the pressure title
        ' plus " NR". With Lp on and NR off, it is the pressure title plus " dB(A)". With Lp off,
        ' the power title is used with the same NR or dB(A) suffix.
        If My.Settings.Print_Proyecto_Lp = True Then
            If My.Settings.Print_Proyecto_NR = True Then
                Titulo_Local = TituloPresionSonora(ValorIdioma) + " NR"
            Else
                Titulo_Local = TituloPresionSonora(ValorIdioma) + " dB(A)"
            End If
        Else
            If My.Settings.Print_Proyecto_NR = True Then
                Titulo_Local = TituloPotenciaSonora(ValorIdioma) + " NR"
            Else
                Titulo_Local = TituloPotenciaSonora(ValorIdioma) + " dB(A)"
            End If
        End If
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("TituloSonido", Titulo_Local))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("Titulo_Lista", TextoListaMaterial(ValorIdioma)))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("Lista_Visible", Imprimir_Listado))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("TituloFoto", TituloFoto(ValorIdioma)))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("TituloDescripcion", TituloDescripcion(ValorIdioma)))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("Datos_Local_Label", Datos_Local_Label(ValorIdioma)))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("Q_Label", Q_Label(ValorIdioma)))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("DeltaT_Label", DeltaT_Label(ValorIdioma)))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("Potencia_Label", Potencia_Label(ValorIdioma)))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NumDif_Label", NumDif_Label(ValorIdioma)))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("Profundidad_Label", Profundidad_Label(ValorIdioma)))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("Ancho_Label", Ancho_Label(ValorIdioma)))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("Altura_Label", Altura_Label(ValorIdioma)))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("AlturaDif_Label", AlturaDif_Label(ValorIdioma)))

        ' Only the assembly's major and minor parts are used, so version 3.2.x.x appears as "3.2"
        ' after the prefix.
        Dim version_actual As String = "e-Flow version:" + My.Application.Info.Version.Major.ToString + "." + My.Application.Info.Version.Minor.ToString

        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("Version", version_actual))
        ' Parameters must be set before RefreshReport, which renders the report with them.
        ' PrintLayout shows the report as paginated print pages rather than as a continuous view.
        Me.ReportViewer1.LocalReport.SetParameters(parameters)
        Me.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        ReportViewer1.RefreshReport()
    End Sub
End Class
