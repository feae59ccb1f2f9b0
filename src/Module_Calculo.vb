' Traces supply-air jets from a grid of diffusers through a rectangular room and finds the highest
' air speed they bring into the occupied zone; it also holds shared application state, catalogue
' loading and small text and angle helpers. Actualizar_Dibujo drives the calculation right after
' MiImpulsion.Calcular_Impulsion: Inicializar_Venas builds one jet per grid column, row and
' direction into the shared Vena array and clears the maxima in Resultados_Impulsion.
' Calcular_Venas then steps each jet until it slows, settles in the zone after a wall hit or runs
' out of steps, and writes the winning speed and point back into Resultados_Impulsion. Both read
' room, template, parameter and diffuser data through globals, so they must run in that order.
' Cambiar_Marca fills the module's DataTables from the database through one shared connection,
' using brand-dependent queries.
Imports System.Math
Imports IWshRuntimeLibrary

Module Module_Calculo
    'Estructuras generales
    Public MiProyecto As Form_Proyecto
    Public MiSeleccion As Form_SeleccionarLocal
    Public MiLocal As Form_Local
    Public MisDatosLocal As Form_DatoLocal
    Public MiImpulsion As Form_Impulsion
    Public MiRetorno As Form_Retorno
    Public MisParametros As Parametros
    Public ValorIdioma As Integer
    ''' <summary>
    ''' Isoline colours, rewritten by Modif_color from the sign of the room's Delta_T before each
    ''' redraw.
    ''' </summary>
    Public Calc_Color_Iso1 As Color
    Public Calc_Color_Iso2 As Color
    Public Calc_Color_Iso3 As Color
    ''' <summary>
    ''' These three are created when the module is first used; Ampliar_Dibujo replaces MiAmpliado
    ''' with a new window on every call.
    ''' </summary>
    Public MiAmpliado As New Dibujo_Ampliado
    Public MiSeleccion_Difusor As New Seleccionar_Difusor_Impulsion
    Public MiSeleccion_Retorno As New Seleccionar_Difusor_Retorno
    Public Desactivar_Dibujo As Boolean = False

    Private O_Registro As New WshShell
    ''' <summary>
    ''' Read once from the user's regional settings through the WSH registry object; CChar keeps
    ''' only the first character of the returned text. Simple writes this character for the one
    ''' decimal mark it keeps.
    ''' </summary>
    Public Separador_Decimal As Char = CChar(O_Registro.RegRead("HKEY_CURRENT_USER\Control Panel\International\sDecimal"))
    Public Ruta_Data As String = Application.StartupPath
    Public FormSeleccion_AbiertoEnProyecto As Boolean = False
    Public Parametro_Seleccionado As Integer = 0
    Public Cargado As Boolean = False
    ''' <summary>
    ''' Caps the steps of one jet in Calcular_Venas; Inicializar_Venas sizes every per-jet array
    ''' with it (indices 0 to 2000), and the step loop stops below it, so the highest index written
    ''' there is 1999.
    ''' </summary>
    Public Iteraciones_maximas As Integer = 2000
    Public Activar_Boton_Ficom As Boolean = False
    Public Abrir_En_Retorno As Boolean = False
    Public Ver_Local_Abierto As Boolean
    ''' <summary>
    ''' Degrees-to-radians factor held as Single, so every angle built with it carries single
    ''' precision.
    ''' </summary>
    Public Conv_Radian As Single = PI / 180
    Public Tabla_Impulsion As String
    Public Tabla_Retorno As String
    Public Texto_Tabla_Compuerta As String
    Public Texto_Tabla_Plenum As String
    Public Texto_Tabla_Filtro As String
    Public Texto_Tabla_Acc As String

    Public Ruta_Logo As String
    Public Ruta_Informe_Impulsion As String
    Public Ruta_Informe_Impulsion_Ampliado As String
    Public Ruta_Informe_Retorno As String
    Public Ruta_Informe_Proyecto As String
    Public Ruta_Informe_Especificacion As String
    Public Origen_Ampliado As String
    ''' <summary>
    ''' Written by Inicializar_Venas for each jet whose Tipo_Vena is one of the three handled types,
    ''' and read by Calcular_Venas in the vertical-jet correction; after the initialisation loops it
    ''' holds the value of the last jet processed (highest column, row and direction).
    ''' </summary>
    Public Correccion_Velocidad_Por_Temperatura As Single

    ''' <summary>
    ''' Catalogue tables emptied and refilled by Cambiar_Marca; the first three come from the supply
    ''' table, the _Retorno ones from the return table.
    ''' </summary>
    Public MisFamilias As New DataTable
    Public MisSeries As New DataTable
    Public MisProductos As New DataTable
    Public MisFamilias_Retorno As New DataTable
    Public MisSeries_Retorno As New DataTable
    Public MisProductos_Retorno As New DataTable

    ''' <summary>
    ''' SELECT texts built by Cambiar_Marca for the configured brand; they stay empty until it runs.
    ''' </summary>
    Public ConsultaFamilia As String = ""
    Public ConsultaSerie As String = ""
    Public ConsultaModelo As String = ""
    Public ConsultaFamilia_Retorno As String = ""
    Public ConsultaSerie_Retorno As String = ""
    Public ConsultaModelo_Retorno As String = ""

    ''' <summary>
    ''' One shared OleDb connection built from the application setting; Cambiar_Marca opens it for
    ''' its six fills and closes it afterwards.
    ''' </summary>
    Public dBConnection As New OleDb.OleDbConnection(My.Settings.bdConnectionString)

    ''' <summary>
    ''' Reduces free text to a number string. It keeps digits, turns the first '.', ',' or local
    ''' separator that is neither the first nor the last character into Separador_Decimal, and drops
    ''' every later one. A minus sign is kept at any position, but only when Negativo_Autorizado is
    ''' set. With ',' as separator, "1.234,5" gives "1,2345", ".5" gives "5", "5-3" with negatives
    ''' allowed stays "5-3", and empty input or a lone "-" gives "0".
    ''' </summary>
    Public Function Simple(ByVal Texto As String, ByVal Negativo_Autorizado As Boolean) As String
        Dim XYZ As String
        Dim Letra As String
        Dim Longitud As Integer
        Dim Punto As Integer
        XYZ = "" 'Almacena los datos que se irán añadiendo
        Longitud = Texto.Length() 'Obtenemos la longitud del texto
        Letra = "" 'Letra almacen a de cada carácter

        Punto = 0
        If Not Longitud = 0 Then
            For a = 0 To Longitud - 1
                Letra = Texto(a)

                ' Position and count are checked together: a separator at either end, or after the
                ' first one kept, is removed rather than kept.
                If Letra = "." Or Letra = "," Or Letra = Separador_Decimal Then
                    If Not a = Longitud - 1 And Not a = 0 And Punto = 0 Then
                        Letra = Separador_Decimal
                        Punto = 1
                    Else
                        Letra = ""
                    End If

                ElseIf Asc(Letra) > Asc("9") Or Asc(Letra) < Asc("0") Then
                    ' Any other character outside '0'..'9' (letters, spaces, plus signs) is
                    ' dropped; only a minus survives, and only when allowed.
                    If Negativo_Autorizado And Letra = "-" Then
                        Letra = "-"
                    Else
                        Letra = ""
                    End If
                End If
                XYZ = XYZ + Letra

            Next a
        End If

        If XYZ = "" Or XYZ = "-" Then
            XYZ = "0"
        End If
        Return (XYZ)

    End Function

#Region "Inicializar"

    ''' <summary>
    ''' Builds one VenaDif per column a, row b and direction d of the diffuser grid, fixing its
    ''' diffuser coefficient, launch direction, spreading angles, starting point and reach limit. It
    ''' then links facing jets of neighbouring diffusers. It also clears Vel_max, Vel_res, Qx,
    ''' Delta_Tx and the X/Y/Z_max arrays, so it must run before each Calcular_Venas pass, which
    ''' compares against those values.
    ''' </summary>
    Public Sub Inicializar_Venas()

        ' Every dimension gets spare slots so the loops can use indices 1..N directly; index 0 and
        ' index N+1 are not touched by the loops below.
        ReDim Vena(Parametros_Impulsion.N_ColumnaX + 1, Parametros_Impulsion.N_LineaY + 1, Plantilla_Impulsion.Direcciones + 1)
        Vena.Initialize()
        With Resultados_Impulsion
            .Qx = 0
            .Vel_res = 0
            .Vel_max = 0
            .Delta_Tx = 0
            ReDim .X_max(Parametros_Impulsion.N_ColumnaX + 1, Parametros_Impulsion.N_LineaY + 1, Plantilla_Impulsion.Direcciones + 1)
            ReDim .Y_max(Parametros_Impulsion.N_ColumnaX + 1, Parametros_Impulsion.N_LineaY + 1, Plantilla_Impulsion.Direcciones + 1)
            ReDim .Z_max(Parametros_Impulsion.N_ColumnaX + 1, Parametros_Impulsion.N_LineaY + 1, Plantilla_Impulsion.Direcciones + 1)
            .X_max.Initialize()
            .Y_max.Initialize()
            .Z_max.Initialize()
        End With

        For a = 1 To Parametros_Impulsion.N_ColumnaX
            For b = 1 To Parametros_Impulsion.N_LineaY
                For d = 1 To Plantilla_Impulsion.Direcciones

                    ' Fresh per-jet history arrays of Iteraciones_maximas + 1 entries, declared
                    ' inside the loop so each jet gets its own; only slot 0 is filled here, with
                    ' the launch state.
                    Dim V_local(Iteraciones_maximas) As Single
                    Dim Delta_T_Local(Iteraciones_maximas) As Single
                    Dim k2_local(Iteraciones_maximas) As Single
                    Dim X_p_local(Iteraciones_maximas) As Single
                    Dim Y_p_local(Iteraciones_maximas) As Single
                    Dim Z_p_local(Iteraciones_maximas) As Single
                    Dim Alfa_local(Iteraciones_maximas) As Single
                    Dim Enfoque_local(Iteraciones_maximas) As Single
                    Dim eno1(Iteraciones_maximas) As Single

                    Dim DifusorColFil_Loc As Estructure_Difusor

                    DifusorColFil_Loc = DifusorColFil(a, b)
                    Dim k1Difusor_Local As Single
                    Dim caso As Boolean
                    Dim beta_local As Single
                    Dim gamma_local As Single
                    Dim Cos_alfa As Single
                    Dim Cos_beta As Single
                    Dim Sen_alfa As Single
                    Dim N_Max_Cuadrante_y As Single
                    Dim Altura_nominal_local As Single
                    Dim k1_maximo As Single

                    'Dependiendo  de la opciñon seleccionada (Delta_t<0, >0, =0)
                    k1Difusor_Local = Plantilla_Impulsion.K1_Lista(0)
                    ' K1_Lista(0) is the default; a list with more than one entry is indexed by
                    ' Index_Seleccionado instead.
                    If Plantilla_Impulsion.K1_Lista.Count > 1 Then
                        k1Difusor_Local = Plantilla_Impulsion.K1_Lista(Parametros_Impulsion.Index_Seleccionado)
                    End If
                    ' Coefficient by configuration: 1 uses K1, replaced by KTurbulento when the
                    ' diffuser runs turbulent and that value is non-zero; 2 and 3 use K2 or K3 and
                    ' fall back to K1 when those are zero. Any other configuration value leaves
                    ' K_Dif as read from DifusorColFil.
                    Select Case Parametros_Impulsion.Configuracion
                        Case 1
                            DifusorColFil_Loc.K_Dif = k1Difusor_Local

                            If DifusorColFil_Loc.Flujo_TurbulentoActivado And Not Plantilla_Impulsion.KTurbulento = 0 Then
                                DifusorColFil_Loc.K_Dif = Plantilla_Impulsion.KTurbulento
                            End If

                        Case 2
                            If Not Plantilla_Impulsion.K2 = 0 Then
                                DifusorColFil_Loc.K_Dif = Plantilla_Impulsion.K2
                            Else
                                DifusorColFil_Loc.K_Dif = k1Difusor_Local
                            End If

                        Case 3
                            If Not Plantilla_Impulsion.K3 = 0 Then
                                DifusorColFil_Loc.K_Dif = Plantilla_Impulsion.K3
                            Else
                                DifusorColFil_Loc.K_Dif = k1Difusor_Local
                            End If

                    End Select

                    With Resultados_Impulsion
                        ' Conical and radial jets share one formula. Example with Delta_T = -4, Ak
                        ' = 0.04, K_Dif = 6 and Vk = 5: 4 × 0.06 / (0.2 × 6 × 25) = 0.008. A type
                        ' outside the three keeps the previous value.
                        Select Case Plantilla_Impulsion.Tipo_Vena
                            Case Is = "Conica"
                                Correccion_Velocidad_Por_Temperatura = Math.Abs(Local_En_Curso.Delta_T) * 0.06 / (.Ak ^ 0.5 * DifusorColFil_Loc.K_Dif * .Vk ^ 2)
                            Case Is = "Plana"
                                Correccion_Velocidad_Por_Temperatura = Math.Abs(Local_En_Curso.Delta_T) * 0.057 * .Hk * DifusorColFil_Loc.K_Dif / (.Vk ^ 2)
                            Case Is = "Radial"
                                Correccion_Velocidad_Por_Temperatura = Math.Abs(Local_En_Curso.Delta_T) * 0.06 / (.Ak ^ 0.5 * DifusorColFil_Loc.K_Dif * .Vk ^ 2)
                        End Select
                    End With

                    'Obtner dimensiones (Para venas con anchura)
                    Altura_nominal_local = Resultados_Impulsion.Ak
                    Dim hk_local As Single = Resultados_Impulsion.Hk


                    ' A two-way linear ceiling diffuser splits its outlet between the two
                    ' directions. Turbulent flow halves Ak and Hk for each. Otherwise direction 1
                    ' gets the Factor_Vias share scaled by Altura_Nominal and every other
                    ' direction gets the rest. Example: Ak = 0.1, Factor_Vias = 0.3,
                    ' Altura_Nominal = 1 gives 0.03 for d = 1 and 0.07 for d = 2.
                    If Plantilla_Impulsion.Tipo_Difusion = "Difusores lineales (techo)" And DifusorColFil_Loc.Direcciones_Activas = 2 Then
                        If DifusorColFil_Loc.Flujo_TurbulentoActivado Then
                            Altura_nominal_local = Resultados_Impulsion.Ak / 2
                            hk_local = Resultados_Impulsion.Hk / 2
                        Else
                            Dim Ak_Disp_Direccion As Single
                            Dim hk_Disp_Direccion As Single
                            Ak_Disp_Direccion = Resultados_Impulsion.Ak * DifusorColFil_Loc.Factor_Vias / Parametros_Impulsion.Altura_Nominal
                            hk_Disp_Direccion = Resultados_Impulsion.Hk * DifusorColFil_Loc.Factor_Vias / Parametros_Impulsion.Altura_Nominal
                            If d = 1 Then
                                Altura_nominal_local = Ak_Disp_Direccion
                                hk_local = hk_Disp_Direccion

                            Else
                                Altura_nominal_local = Resultados_Impulsion.Ak - Ak_Disp_Direccion
                                hk_local = Resultados_Impulsion.Hk - hk_Disp_Direccion
                            End If
                        End If

                    End If

                    'Inicializar
                    V_local.Initialize()

                    'Determinación de la velocidad dependiente de la estimulación,  inicializar, ecuaiconso 25 de Ecuaciones Prog xxx
                    V_local(0) = Resultados_Impulsion.Vk
                    Delta_T_Local(0) = Local_En_Curso.Delta_T
                    k2_local(0) = 1
                    ' Both terms use the per-direction height chosen just above, so they must
                    ' follow the split.
                    beta_local = 1.28 * Altura_nominal_local ^ 0.5
                    gamma_local = 9.81 * Local_En_Curso.Delta_T * Altura_nominal_local ^ 0.5 / (293 * Resultados_Impulsion.Vk ^ 2)
                    caso = False

                    'Ingresar constantes
                    Dim theta_prima_local As Single = 0 'En Radianes
                    ' Launch direction by diffuser type: Cos_alfa and Sen_alfa form one pair of
                    ' components and Cos_beta the remaining one, while theta_prima_local becomes
                    ' the launch angle stored in Alfa_local(0). A type not listed keeps all three
                    ' at zero.
                    Select Case Plantilla_Impulsion.Tipo_Difusion
                        Case Is = "Rejillas (pared)", "Rejillas (consola)"
                            ' For grilles, a horizontal first deflection uses the full horizontal
                            ' orientation; a horizontal second deflection overrides it with half
                            ' that angle.
                            If Plantilla_Impulsion.Config_Primera_Deflexion = "H" Then
                                theta_prima_local = Parametros_Impulsion.Orientacion_Horizontal * Conv_Radian
                            End If
                            If Plantilla_Impulsion.Config_Segunda_Deflexion = "H" Then
                                theta_prima_local = Parametros_Impulsion.Orientacion_Horizontal * 0.5 * Conv_Radian
                            End If
                            If Not Plantilla_Impulsion.Config_Primera_Deflexion = "" Then
                                ' A first deflection of "H" followed by digits carries its own
                                ' angle: "H30" gives Val("30") = 30 degrees, replacing the value
                                ' set above.
                                If Plantilla_Impulsion.Config_Primera_Deflexion(0) = "H" And Not Plantilla_Impulsion.Config_Primera_Deflexion.Length = 1 Then
                                    'Cuando es H30 / H240 existe un 0 entre la H y el resto del numeto almacenado. 
                                    'Por lo tanto estamos obligados a agrupar los digitos. Se facilitará extraer los grados.

                                    Dim Cadena_Deflexion As String
                                    Cadena_Deflexion = ""

                                    For Indicador As Integer = 1 To Plantilla_Impulsion.Config_Primera_Deflexion.Length - 1
                                        Cadena_Deflexion += Plantilla_Impulsion.Config_Primera_Deflexion(Indicador)
                                    Next
                                    theta_prima_local = Val(Cadena_Deflexion) * Conv_Radian
                                End If
                            End If

                            ' The installation angle is added to whichever deflection angle was
                            ' chosen.
                            theta_prima_local += Parametros_Impulsion.Angulo_instalacion * Conv_Radian

                            ' Even columns (a = 2, 4, ...) are mirrored: a 30-degree launch
                            ' becomes 150 degrees, so the cosine changes sign and the sine stays.
                            If Math.Truncate(a / 2) = a / 2 Then
                                theta_prima_local = PI - theta_prima_local
                            End If

                            ' Components are rounded to two decimals; Sen_alfa is zero for
                            ' grilles, so their direction uses only Cos_alfa and Cos_beta.
                            Cos_alfa = Math.Round(Math.Cos(theta_prima_local), 2)
                            Sen_alfa = 0
                            Cos_beta = Math.Round(Math.Sin(theta_prima_local), 2)

                        ' Long-throw nozzles take the horizontal orientation plus the installation
                        ' angle directly, with the same even-column mirroring.
                        Case Is = "Toberas de largo alcance (pared)"
                            theta_prima_local = (Parametros_Impulsion.Orientacion_Horizontal + Parametros_Impulsion.Angulo_instalacion) * Conv_Radian

                            If Math.Truncate(a / 2) = a / 2 Then
                                theta_prima_local = PI - theta_prima_local
                            End If

                            Cos_alfa = Math.Round(Math.Cos(theta_prima_local), 2)
                            Sen_alfa = 0
                            Cos_beta = Math.Round(Math.Sin(theta_prima_local), 2)

                        ' Ceiling diffusers turn the diffuser orientation by 0, 180, 90 or 270
                        ' degrees for directions 1 to 4. Sinus and Cosinus round to whole numbers,
                        ' so every component is -1, 0 or 1. An orientation of 20 degrees gives
                        ' Cos_alfa 1 and Sen_alfa 0 for d = 1.
                        Case Is = "Difusores (techo)"
                            Dim Orientacion_Local, PI_Local As Single
                            Orientacion_Local = DifusorColFil_Loc.OrientacionDif * Conv_Radian
                            PI_Local = PI
                            Select Case Parametros_Impulsion.Configuracion
                                Case Is = 1
                                    Select Case d

                                        'Configuración (=)
                                        Case Is = 1
                                            Cos_alfa = Cosinus(Orientacion_Local)
                                            Sen_alfa = Sinus(Orientacion_Local)
                                        Case Is = 2
                                            'Configuración (=)
                                            Cos_alfa = Cosinus(Orientacion_Local + PI_Local)
                                            Sen_alfa = Sinus(Orientacion_Local + PI_Local)
                                        Case Is = 3
                                            'Configuración (‖)
                                            Cos_alfa = Cosinus(Orientacion_Local + PI_Local / 2)
                                            Sen_alfa = Sinus(Orientacion_Local + PI_Local / 2)

                                        Case Is = 4
                                            'Configuración (‖)
                                            Cos_alfa = Cosinus(Orientacion_Local + 3 * PI_Local / 2)
                                            Sen_alfa = Sinus(Orientacion_Local + 3 * PI_Local / 2)

                                    End Select
                                    Cos_beta = 0
                                    theta_prima_local = 0

                                ' Configuration 2 scales the Cos_alfa/Sen_alfa pair by 0.70710677
                                ' and sets Cos_beta to -0.70710677; with one of the pair at ±1,
                                ' the squared components still add up to 1. theta_prima_local
                                ' keeps its starting value of 0.
                                Case Is = 2
                                    Dim Coeficiente As Single = 0.70710677
                                    Select Case d

                                        'Configuración (=)
                                        Case Is = 1
                                            Cos_alfa = Cosinus(Orientacion_Local)
                                            Sen_alfa = Sinus(Orientacion_Local)
                                        Case Is = 2
                                            'Configuración (=)
                                            Cos_alfa = Cosinus(Orientacion_Local + PI_Local)
                                            Sen_alfa = Sinus(Orientacion_Local + PI_Local)

                                        Case Is = 3
                                            'Configuración (‖)
                                            Cos_alfa = Cosinus(Orientacion_Local + PI_Local / 2)
                                            Sen_alfa = Sinus(Orientacion_Local + PI_Local / 2)

                                        Case Is = 4
                                            'Configuración (‖)
                                            Cos_alfa = Cosinus(Orientacion_Local + 3 * PI_Local / 2)
                                            Sen_alfa = Sinus(Orientacion_Local + 3 * PI_Local / 2)

                                    End Select


                                    Cos_alfa = Coeficiente * Cos_alfa
                                    Sen_alfa = Coeficiente * Sen_alfa
                                    Cos_beta = -0.70710677

                                ' Configuration 3 leaves no Cos_alfa/Sen_alfa part, puts
                                ' everything in Cos_beta = -1, and sets the launch angle to -PI/2.
                                Case Is = 3
                                    Cos_alfa = 0
                                    Sen_alfa = 0
                                    Cos_beta = -1
                                    theta_prima_local = -PI / 2
                            End Select

                        ' Linear ceiling diffusers use the diffuser orientation, with sine and
                        ' cosine rounded to whole values. With fewer than two active directions,
                        ' only d = 1 gets a direction, (-s·sin, s·cos) where s is the sign of
                        ' Direcciones_Activas, and the other directions get a zero vector. With
                        ' two or more, d = 1 and the other directions point opposite ways.
                        ' Example: orientation 0 with one active direction gives d = 1 the pair
                        ' (0, 1).
                        Case Is = "Difusores lineales (techo)"
                            Dim SenaDifusor, CosenoDifusor As Integer
                            SenaDifusor = Math.Round(Math.Sin(DifusorColFil_Loc.OrientacionDif * Conv_Radian), 0)
                            CosenoDifusor = Math.Round(Math.Cos(DifusorColFil_Loc.OrientacionDif * Conv_Radian), 0)

                            Select Case Parametros_Impulsion.Configuracion
                                Case Is = 1

                                    ' Direcciones_Activas of 0 gives Sign 0, so even d = 1 gets a
                                    ' zero vector.
                                    If DifusorColFil_Loc.Direcciones_Activas < 2 Then
                                        Cos_beta = 0

                                        If d = 1 Then
                                            Cos_alfa = -Math.Sign(DifusorColFil_Loc.Direcciones_Activas) * SenaDifusor
                                            Sen_alfa = Math.Sign(DifusorColFil_Loc.Direcciones_Activas) * CosenoDifusor
                                        Else
                                            Cos_alfa = 0
                                            Sen_alfa = 0
                                        End If

                                    Else
                                        If d = 1 Then
                                            Cos_alfa = -Math.Sign(DifusorColFil_Loc.Direcciones_Activas) * SenaDifusor
                                            Sen_alfa = Math.Sign(DifusorColFil_Loc.Direcciones_Activas) * CosenoDifusor
                                        Else
                                            Cos_alfa = Math.Sign(DifusorColFil_Loc.Direcciones_Activas) * SenaDifusor
                                            Sen_alfa = -Math.Sign(DifusorColFil_Loc.Direcciones_Activas) * CosenoDifusor
                                        End If



                                    End If

                                    Cos_beta = 0
                                    theta_prima_local = 0

                                Case Is = 2
                                    If DifusorColFil_Loc.Direcciones_Activas < 2 Then

                                        If d = 1 Then
                                            Cos_alfa = -Math.Sign(DifusorColFil_Loc.Direcciones_Activas) * SenaDifusor
                                            Sen_alfa = Math.Sign(DifusorColFil_Loc.Direcciones_Activas) * CosenoDifusor
                                        Else
                                            Cos_alfa = 0
                                            Sen_alfa = 0
                                        End If

                                    Else
                                        If d = 1 Then
                                            Cos_alfa = -Math.Sign(DifusorColFil_Loc.Direcciones_Activas) * SenaDifusor
                                            Sen_alfa = Math.Sign(DifusorColFil_Loc.Direcciones_Activas) * CosenoDifusor
                                        Else
                                            Cos_alfa = Math.Sign(DifusorColFil_Loc.Direcciones_Activas) * SenaDifusor
                                            Sen_alfa = -Math.Sign(DifusorColFil_Loc.Direcciones_Activas) * CosenoDifusor
                                        End If

                                    End If

                                    ' Configuration 2 tilts the jet: the Cos_alfa/Sen_alfa pair is
                                    ' scaled by sin 34° and Cos_beta becomes -cos 34°, so the
                                    ' vector keeps unit length.
                                    Dim Coeficiente As Single = Math.Sin(34 * Conv_Radian)
                                    Cos_beta = -Math.Cos(34 * Conv_Radian)
                                    Cos_alfa = Coeficiente * Cos_alfa
                                    Sen_alfa = Coeficiente * Sen_alfa
                                    theta_prima_local = 0

                                ' Same straight-along-Cos_beta launch as configuration 3 of the
                                ' ceiling diffusers.
                                Case Is = 3
                                    Cos_alfa = 0
                                    Sen_alfa = 0
                                    Cos_beta = -1
                                    theta_prima_local = -PI / 2
                            End Select
                    End Select


                    'Asignar valores a las venas
                    Alfa_local.Initialize()
                    ' Only slot 0 gets a value; later slots stay zero here.
                    Alfa_local(0) = theta_prima_local


                    'Posición de la vena
                    X_p_local.Initialize()
                    Y_p_local.Initialize()
                    Z_p_local.Initialize()

                    ' Every jet starts at its diffuser's own coordinates.
                    X_p_local(0) = DifusorColFil_Loc.X_D
                    Y_p_local(0) = DifusorColFil_Loc.Y_D
                    Z_p_local(0) = DifusorColFil_Loc.Z_D

                    Enfoque_local.Initialize()
                    eno1.Initialize()

                    Dim beta_prima_local As Single = 0
                    Dim Gamma_prima_local As Single = 0

                    'Se crean las venas con las ecuaciones 27-28 
                    'Si se trata de un difusor con aletas deflectoras, las venas se desvían de su trayectoria con un ángulo de 12 grados
                    Select Case Plantilla_Impulsion.Tipo_Difusion

                        Case Is = "Rejillas (pared)", "Rejillas (consola)"
                            Enfoque_local(0) = 0
                            eno1(0) = 0

                            ' All four types start with a 12-degree beta_prima spread. For
                            ' grilles, the template's Angulo_Horizontal_Inicial is overwritten
                            ' with 12 on each pass; this write changes the shared template.
                            beta_prima_local = 12 * Conv_Radian
                            Plantilla_Impulsion.Angulo_Horizontal_Inicial = 12

                            ' A vertical deflection widens gamma by half the vertical orientation
                            ' when it is the first deflection, or by a quarter when it is the
                            ' second. With an orientation of 20, that gives 12 + 10 or 12 + 5
                            ' degrees.
                            If Plantilla_Impulsion.Config_Primera_Deflexion = "V" Or Plantilla_Impulsion.Config_Segunda_Deflexion = "V" Then
                                If Plantilla_Impulsion.Config_Primera_Deflexion = "V" Then
                                    Gamma_prima_local = Plantilla_Impulsion.Angulo_Horizontal_Inicial * Conv_Radian + Parametros_Impulsion.Orientacion_Vertical * Conv_Radian / 2
                                Else
                                    Gamma_prima_local = Plantilla_Impulsion.Angulo_Horizontal_Inicial * Conv_Radian + Parametros_Impulsion.Orientacion_Vertical * Conv_Radian / 4
                                End If
                            Else
                                Gamma_prima_local = Plantilla_Impulsion.Angulo_Horizontal_Inicial * Conv_Radian
                            End If

                        Case Is = "Toberas de largo alcance (pared)"
                            beta_prima_local = 12 * Conv_Radian
                            Gamma_prima_local = 12 * Conv_Radian

                        ' Ceiling diffusers take gamma from the template's
                        ' Angulo_Horizontal_Inicial, the field grilles set to 12.
                        Case Is = "Difusores (techo)"
                            beta_prima_local = 12 * Conv_Radian
                            Gamma_prima_local = Plantilla_Impulsion.Angulo_Horizontal_Inicial * Conv_Radian

                        Case Is = "Difusores lineales (techo)"
                            beta_prima_local = 12 * Conv_Radian
                            Gamma_prima_local = 12 * Conv_Radian

                    End Select

                    ' A jet with any Cos_alfa part is bounded by the room depth, otherwise by its
                    ' width; the default reach limit is that size plus 1.
                    If Not Cos_alfa = 0 Then
                        N_Max_Cuadrante_y = Local_En_Curso.Profundidad_Local
                    Else
                        N_Max_Cuadrante_y = Local_En_Curso.Anchura_Local
                    End If


                    'K1 máx
                    k1_maximo = N_Max_Cuadrante_y + 1

                    With Resultados_Impulsion
                        ' Cooling (Delta_T < 0) with the Coanda effect replaces the limit with a
                        ' per-type formula, after storing ArMax in the shared results, and then
                        ' caps it at the room size. Conical example with Vk = 5, coefficient
                        ' product 6, Altura_nominal_local = 0.0016 and Delta_T = -4: 5 × 1.8 × 6 ×
                        ' 0.2 / 2 = 5.4, which a 5 m depth then caps to 5.
                        If Local_En_Curso.Delta_T < 0 And .Efecto_Coanda Then
                            Select Case Plantilla_Impulsion.Tipo_Vena
                                Case Is = "Conica"
                                    .ArMax = 1.8
                                    k1_maximo = .Vk * .ArMax * (.Factor_Impulsion * DifusorColFil_Loc.K_Dif * Parametros_Impulsion.Factor_Correccion_K1) * Altura_nominal_local ^ 0.25 / (-Local_En_Curso.Delta_T) ^ 0.5

                                Case Is = "Plana"
                                    .ArMax = 4
                                    k1_maximo = DifusorColFil_Loc.K_Dif * .Vk ^ (4 / 3) * .ArMax * Altura_nominal_local ^ 0.25 / (-Local_En_Curso.Delta_T) ^ (2 / 3)

                                Case Is = "Radial"
                                    .ArMax = 1.8
                                    k1_maximo = .Vk * .ArMax * DifusorColFil_Loc.K_Dif ^ 1.5 * Altura_nominal_local ^ 0.25 / (-Local_En_Curso.Delta_T) ^ 0.5

                            End Select
                            k1_maximo = Math.Min(k1_maximo, N_Max_Cuadrante_y)
                        End If
                    End With

                    ' The arrays go in with only index 0 set, together with the direction,
                    ' spreads, reach limit and split heights worked out above.
                    Vena(a, b, d) = New VenaDif(V_local, Delta_T_Local, k2_local, Cos_alfa, Sen_alfa, Cos_beta,
                                           -1, 0, k1_maximo, X_p_local, Y_p_local, Z_p_local, Alfa_local,
                                         gamma_local, beta_local, caso, Enfoque_local, eno1, beta_prima_local, Gamma_prima_local,
                                         0, 1, 0, 0, 0, 0, False, 0, 0, 0, False, Altura_nominal_local, hk_local)

                Next d
            Next b
        Next a

        ' Second pass, run only after every jet exists, because each jet looks at its neighbours.
        ' A jet that meets a jet from an adjacent column moving the other way along X gets
        ' Distancia_Choque_Vena set to half the X gap between the two diffusers; X_D of 2 and 6
        ' gives 2. Jets with Vx = 0 are checked against adjacent rows along Y instead.
        For a = 1 To Parametros_Impulsion.N_ColumnaX
            For b = 1 To Parametros_Impulsion.N_LineaY
                For d = 1 To Plantilla_Impulsion.Direcciones
                    With Vena(a, b, d)
                        ' The flag is cleared for every jet, while Distancia_Choque_Vena is only
                        ' written when a facing neighbour is found and is otherwise left as it
                        ' was.
                        .Choque_Otra_Vena = False
                        If Not .Vx = 0 Then
                            If a > 1 Then
                                For JJ = 1 To Plantilla_Impulsion.Direcciones
                                    ' Facing means the neighbour on the lower side moves toward +X
                                    ' while this jet moves toward -X; any of the neighbour's
                                    ' directions qualifies.
                                    If Vena(a - 1, b, JJ).Vx > 0 And .Vx < 0 Then
                                        .Distancia_Choque_Vena = Math.Abs((DifusorColFil(a - 1, b).X_D - DifusorColFil(a, b).X_D) / 2)
                                    End If
                                Next JJ
                            End If

                            If a < Parametros_Impulsion.N_ColumnaX Then
                                For JJ = 1 To Plantilla_Impulsion.Direcciones
                                    If Vena(a + 1, b, JJ).Vx < 0 And .Vx > 0 Then
                                        .Distancia_Choque_Vena = Math.Abs(DifusorColFil(a + 1, b).X_D - DifusorColFil(a, b).X_D) / 2
                                    End If
                                Next JJ
                            End If

                        Else
                            If b > 1 Then
                                For JJ = 1 To Plantilla_Impulsion.Direcciones
                                    If Vena(a, b - 1, JJ).Vy > 0 And .Vy < 0 Then
                                        .Distancia_Choque_Vena = Math.Abs(DifusorColFil(a, b - 1).Y_D - DifusorColFil(a, b).Y_D) / 2
                                    End If
                                Next JJ
                            End If
                            If b < Parametros_Impulsion.N_LineaY Then
                                For JJ = 1 To Plantilla_Impulsion.Direcciones
                                    If Vena(a, b + 1, JJ).Vy < 0 And .Vy > 0 Then
                                        .Distancia_Choque_Vena = Math.Abs(DifusorColFil(a, b + 1).Y_D - DifusorColFil(a, b).Y_D) / 2
                                    End If
                                Next JJ
                            End If
                        End If
                    End With
                Next d
            Next b
        Next a
    End Sub
#End Region

#Region "Calcular Venas"
    ''' <summary>
    ''' Steps every jet built by Inicializar_Venas through the room, updating at each step its
    ''' speed, temperature difference, induction ratio, position, spread and heading, and bending it
    ''' at walls, ceiling, floor and facing jets. After each jet it picks the speed that counts for
    ''' the occupied zone, either at entry or projected from a wall hit. It keeps the highest such
    ''' speed, with its point, in Resultados_Impulsion.
    ''' </summary>
    Public Sub Calcular_Venas()

        ' Indices 1 to 4 match the wall codes used below (1 at X = 0, 2 at Y = width, 3 at X =
        ' depth, 4 at Y = 0). A wall whose Pared flag is set uses the window clearance, the others
        ' the wall clearance. Index 0 is unused.
        Dim Distancias_maximas(4) As Single
        For z = 1 To 4
            If Local_En_Curso.Pared(z) Then
                Distancias_maximas(z) = Local_En_Curso.Distancia_Ventana_Zona_Ocupada
            Else
                Distancias_maximas(z) = Local_En_Curso.Distancia_Pared_Zona_Ocupada
            End If
        Next z


        ' Each step moves V × Distancia_iteraccion. The factor starts at 0.04 and is shrunk so a
        ' full-speed step stays within a fifth of the smaller room side. Vk = 30 in a 5 × 4 room
        ' gives 1.2 > 0.8, so the factor becomes 0.8 / 30 ≈ 0.027; Vk = 10 gives 0.4 and keeps
        ' 0.04.
        Dim Distancia_iteraccion As Single = 0.04
        'Controlar la longitud de los tramos, que estos no sean sobredimencionados
        If Resultados_Impulsion.Vk * Distancia_iteraccion > Local_En_Curso.Profundidad_Local / 5 Or Resultados_Impulsion.Vk * Distancia_iteraccion > Local_En_Curso.Anchura_Local / 5 Then 'Si se supera 1/5 de un tramo hay que reajustar (o)
            Distancia_iteraccion = Math.Min(Local_En_Curso.Profundidad_Local / 5, Local_En_Curso.Anchura_Local / 5) / Resultados_Impulsion.Vk
        End If

        Dim siguenteit_local As Integer = 1
        ' K4 and K5 are the fractions of the Coanda distance Xa at which the jet starts climbing
        ' to the ceiling and at which it is pinned to it.
        Dim K4 As Single = 0.25
        Dim K5 As Single = 0.5
        Dim Delta_Xmax As Single = Local_En_Curso.Profundidad_Local
        Dim choque As Boolean = False

        For i = 1 To Parametros_Impulsion.N_ColumnaX
            For j = 1 To Parametros_Impulsion.N_LineaY
                For d = 1 To Plantilla_Impulsion.Direcciones

                    Dim DifusorColFil_Loc As Estructure_Difusor = DifusorColFil(i, j)

                    Dim choquedif As Boolean = False
                    ' choque is reset for each jet. Once set by a vertical run, a wall, the
                    ' ceiling or the floor, it stays True for the rest of that jet, which switches
                    ' off the drift term in the Z update.
                    choque = False
                    Dim Multiplicador_velocidad As Integer
                    Dim Vena_Loc As VenaDif

                    Vena_Loc = Vena(i, j, d)

                    siguenteit_local = 1

                    'Posición inicial
                    Vena_Loc.Recorrido = 0

                    ' A jet with no direction at all is not traced: it keeps only its starting
                    ' point and a zero speed at step 1, and its Iteraciones ends as 0.
                    If Vena_Loc.Vx = 0 And Vena_Loc.Vy = 0 And Vena_Loc.Vz = 0 Then
                        Vena_Loc.X(1) = DifusorColFil_Loc.X_D
                        Vena_Loc.Y(1) = DifusorColFil_Loc.Y_D
                        Vena_Loc.Z(1) = DifusorColFil_Loc.Z_D
                        Vena_Loc.V(1) = 0

                    Else
                        Dim Numero_Iteraciones As Integer

                        ' The step loop runs while the wall-hit count is at most 2 (4 for console
                        ' grilles), so it ends on the third (fifth) hit. It also stops when the
                        ' previous speed drops to 0.1 or below, when the step cap is reached, or
                        ' when the jet is inside the zone after at least one wall hit.
                        Select Case Plantilla_Impulsion.Tipo_Difusion
                            Case Is = "Rejillas (consola)"
                                Numero_Iteraciones = 4
                            Case Else
                                Numero_Iteraciones = 2
                        End Select

                        'Si choquedifusor =1 la trayectoria no cambia con cada iteración (se mantiene x=x+velocidad*distancia_iteración)
                        Do While siguenteit_local < Iteraciones_maximas And (Not Vena_Loc.Dentro Or Vena_Loc.N_choque_Pared = 0) And Vena_Loc.N_choque_Pared <= Numero_Iteraciones And Vena_Loc.V(siguenteit_local - 1) > 0.1

                            'Se determina el recorrido de la vena
                            Vena_Loc.Recorrido += Vena_Loc.V(siguenteit_local - 1) * Distancia_iteraccion

                            ' Until a jet-to-jet impact, speed decays with the distance s =
                            ' Recorrido, which already includes this step and so is positive.
                            ' Conical V =
                            ' Vk·(Factor_Correccion_K1·Factor_Impulsion·K_Dif)·sqrt(Ak_Vena)/s,
                            ' plane V = Vk·sqrt(K_Dif·Hk_Vena/s), radial V =
                            ' Vk·K_Dif·sqrt(Ak_Vena)/s, all capped at Vk. Conical example with
                            ' product 6, Ak_Vena 0.04 and Vk 5: 6/s, so 3 at s = 2 and the cap 5
                            ' at s = 0.6. After an impact, the other branch decays from the impact
                            ' speed instead.
                            If Not choquedif Then

                                'Se detemina la velocidad de la vena
                                Select Case Plantilla_Impulsion.Tipo_Vena
                                    Case Is = "Conica"
                                        Vena_Loc.V(siguenteit_local) = Resultados_Impulsion.Vk * (Parametros_Impulsion.Factor_Correccion_K1 * Resultados_Impulsion.Factor_Impulsion * DifusorColFil_Loc.K_Dif) * Vena_Loc.Ak_Vena ^ 0.5 / Vena_Loc.Recorrido

                                    Case Is = "Plana"
                                        Vena_Loc.V(siguenteit_local) = Resultados_Impulsion.Vk * (DifusorColFil_Loc.K_Dif * Vena_Loc.Hk_Vena / (Vena_Loc.Recorrido)) ^ 0.5


                                    Case Is = "Radial"
                                        Vena_Loc.V(siguenteit_local) = Resultados_Impulsion.Vk * DifusorColFil_Loc.K_Dif * Vena_Loc.Ak_Vena ^ 0.5 / Vena_Loc.Recorrido

                                End Select

                                Vena_Loc.V(siguenteit_local) = Math.Min(Vena_Loc.V(siguenteit_local), Resultados_Impulsion.Vk)

                                'Disminución de velocidad por el efecto Penacho
                                Dim K_Temp_Local As Single
                                Dim Signo_Delta As Integer
                                Const Coseno_Estudiado As Double = 0.9

                                Signo_Delta = Math.Sign(Local_En_Curso.Delta_T)
                                ' A nearly vertical jet (|Vz| above 0.9) that has not hit a wall
                                ' gets a buoyancy factor, cube-root(1 ± sign(Delta_T)·C·s²)
                                ' floored at zero, with + when rising and C =
                                ' Correccion_Velocidad_Por_Temperatura. Warm air speeds up when
                                ' rising and cold air when falling. Example: C = 0.008, s = 2,
                                ' rising warm jet: 1.032^(1/3) ≈ 1.0105.
                                If Math.Abs(Vena_Loc.Vz) > Coseno_Estudiado And Vena_Loc.N_choque_Pared = 0 Then


                                    choque = True

                                    Select Case Plantilla_Impulsion.Tipo_Vena

                                        Case Is = "Conica"
                                            If Vena_Loc.Vz > 0 Then
                                                Vena_Loc.V(siguenteit_local) = Vena_Loc.V(siguenteit_local) * Math.Max(0.0, 1 + Signo_Delta * Correccion_Velocidad_Por_Temperatura * Vena_Loc.Recorrido ^ 2) ^ (1 / 3)
                                            Else
                                                Vena_Loc.V(siguenteit_local) = Vena_Loc.V(siguenteit_local) * Math.Max(0.0, 1 - Signo_Delta * Correccion_Velocidad_Por_Temperatura * Vena_Loc.Recorrido ^ 2) ^ (1 / 3)
                                            End If

                                        Case Is = "Plana"
                                            ' The plane case rebuilds the speed from
                                            ' (K_Dif·Hk/s)^1.5 ± C with Resultados_Impulsion.Hk,
                                            ' and clamps the sum at zero before the cube root.
                                            If Vena_Loc.Vz > 0 Then
                                                K_Temp_Local = (DifusorColFil_Loc.K_Dif * Resultados_Impulsion.Hk / Vena_Loc.Recorrido) ^ 1.5 + Signo_Delta * Correccion_Velocidad_Por_Temperatura
                                            Else
                                                K_Temp_Local = (DifusorColFil_Loc.K_Dif * Resultados_Impulsion.Hk / Vena_Loc.Recorrido) ^ 1.5 - Signo_Delta * Correccion_Velocidad_Por_Temperatura
                                            End If
                                            If K_Temp_Local < 0 Then K_Temp_Local = 0
                                            Vena_Loc.V(siguenteit_local) = Resultados_Impulsion.Vk * K_Temp_Local ^ (1 / 3)

                                        Case Is = "Radial"
                                            If Vena_Loc.Vz > 0 Then
                                                Vena_Loc.V(siguenteit_local) = Vena_Loc.V(siguenteit_local) * Math.Max(0.0, 1 + Signo_Delta * Correccion_Velocidad_Por_Temperatura * Vena_Loc.Recorrido ^ 2) ^ (1 / 3)
                                            Else
                                                Vena_Loc.V(siguenteit_local) = Vena_Loc.V(siguenteit_local) * Math.Max(0.0, 1 - Signo_Delta * Correccion_Velocidad_Por_Temperatura * Vena_Loc.Recorrido ^ 2) ^ (1 / 3)
                                            End If
                                    End Select

                                ElseIf Math.Abs(Vena_Loc.Vz) > Coseno_Estudiado Then
                                    ' A vertical jet that has already hit a wall gets no buoyancy
                                    ' factor but still switches off the Z drift term.
                                    choque = True

                                Else
                                End If
                                'Velocidad mínima
                                Vena_Loc.V(siguenteit_local) = Math.Min(Resultados_Impulsion.Vk, Vena_Loc.V(siguenteit_local))
                            Else
                                'Impactada, velocidad cte.
                                'Ecuación 29
                                Vena_Loc.V(siguenteit_local) = Vena_Loc.Velocidad_En_Choque_Vena * Plantilla_Impulsion.Factor_Choque_Venas / (Vena_Loc.Recorrido - Vena_Loc.Recorrido_En_Choque_Vena)
                                'Ecuación 32
                                Vena_Loc.V(siguenteit_local) = Math.Min(Vena_Loc.V(siguenteit_local), Vena_Loc.Velocidad_En_Choque_Vena)
                            End If

                            'Ecuación 8
                            Select Case Plantilla_Impulsion.Tipo_Vena
                                ' Temperature difference and induction ratio both follow V/Vk.
                                ' Conical T = 0.75·Delta_T·V/Vk and Q = 2·Vk/V; plane and radial
                                ' use 0.9 and 1.41. Conical example with V = 2.5, Vk = 5 and
                                ' Delta_T = -4: T = -1.5 and Q = 4.
                                Case Is = "Conica"
                                    Vena_Loc.T(siguenteit_local) = (Vena_Loc.V(siguenteit_local) / Resultados_Impulsion.Vk * 0.75 * Local_En_Curso.Delta_T)
                                    Vena_Loc.Q(siguenteit_local) = (Resultados_Impulsion.Vk / Vena_Loc.V(siguenteit_local)) * 2

                                Case Is = "Plana"
                                    Vena_Loc.T(siguenteit_local) = (Vena_Loc.V(siguenteit_local) / Resultados_Impulsion.Vk * 0.9 * Local_En_Curso.Delta_T)
                                    Vena_Loc.Q(siguenteit_local) = (Resultados_Impulsion.Vk / Vena_Loc.V(siguenteit_local)) * 1.41

                                Case Is = "Radial"
                                    Vena_Loc.T(siguenteit_local) = (Vena_Loc.V(siguenteit_local) / Resultados_Impulsion.Vk * 0.9 * Local_En_Curso.Delta_T)
                                    Vena_Loc.Q(siguenteit_local) = (Resultados_Impulsion.Vk / Vena_Loc.V(siguenteit_local)) * 1.41

                            End Select

                            ' PUNTOS DE PASO POR LAS CONDICIONES LÍMITE
                            'PUNTOS DE PASO POR LA REGIÓN DE FLUJO DIRIGIDO
                            'ECUACIÓN 37
                            'PRIMERA PARTE

                            '   SI ENTRA == 1, ENTONTES EXISTE CHOQUE DE LAS VENAS
                            'DECLARACIÓN DE VARIABLES ACCESIBLES

                            'VARIABLES TRANSFORMADAS


                            'NOTA IMPORTANTE **********************************************************************************************************
                            'NO SERÁ PARA TODOS LOS CASOS CHOQUE CONTRA EL TECHO, LA TRAYECOTRIA DEPENDE 12 GRADOS, PARA ASEGURARNOS
                            ' TENDREMOS EN CSUENTA LOS 12 GRADOS COMO NO ADHERENCIA SINÓ COMO DESVIACIÓN INICIAL.
                            ' POR LO QUE EL CHOQUE AL TECHO SE DETEMTNARÁ ANALITICAMENTE CON LA ALTURA DONDE SE LOCALIZA EL TECHO, CUANDO Z=ALTURA
                            ' Y NO CON 12 GRADOS
                            ' ***********************************************************************************************************************

                            'Estudio de posición de las venas
                            ' Posición (Z) ==> La vena puede ser adherente al techo/suelo en funciond exu orientación o altura

                            'Lista de ecuaciones

                            'Ecuación 5 
                            Vena_Loc.X(siguenteit_local) = Vena_Loc.X(siguenteit_local - 1) + Vena_Loc.V(siguenteit_local - 1) * Distancia_iteraccion * Vena_Loc.Vx
                            ' Positions advance by the previous step's speed times the step factor
                            ' along each direction component. Before any collision, Z also gains
                            ' the drift 0.065·Ar0·(s³ − (s − step)³)/D0², which is the growth of a
                            ' cubic in s over this step.
                            Vena_Loc.Y(siguenteit_local) = Vena_Loc.Y(siguenteit_local - 1) + Vena_Loc.V(siguenteit_local - 1) * Distancia_iteraccion * Vena_Loc.Vy
                            If choque = False Then
                                'Ecuación 6 (Modificada?)
                                Vena_Loc.Z(siguenteit_local) = Vena_Loc.Z(siguenteit_local - 1) + Vena_Loc.V(siguenteit_local - 1) * Distancia_iteraccion * Vena_Loc.Vz + 0.065 * Vena_Loc.Ar0 * (Vena_Loc.Recorrido ^ 3 - (Vena_Loc.Recorrido - Distancia_iteraccion * Vena_Loc.V(siguenteit_local - 1)) ^ 3) / (Vena_Loc.D0 ^ 2)

                            Else
                                'Ecuación 6
                                Vena_Loc.Z(siguenteit_local) = Vena_Loc.Z(siguenteit_local - 1) + Vena_Loc.V(siguenteit_local - 1) * Distancia_iteraccion * Vena_Loc.Vz

                            End If
                            ' The vertical opening grows by tan(Angulo_Abertura_Vertical) times
                            ' the step length.
                            Vena_Loc.Abertura_Vertical(siguenteit_local) = Math.Tan(Vena_Loc.Angulo_Abertura_Vertical) * Vena_Loc.V(siguenteit_local - 1) * Distancia_iteraccion + Vena_Loc.Abertura_Vertical(siguenteit_local - 1)

                            'Estudio de la posición de la vena respecto a las paredes para conocer su primer encuentro con alguna de ellas
                            Dim Ultimo_choque As Integer = 0

                            ' Wall codes: 3 past the far X side, 2 past the far Y side, 1 below X
                            ' = 0, 4 below Y = 0. Components are rounded to two decimals, so a
                            ' residual 0.004 does not count. When two walls are crossed in one
                            ' step, the later test wins, so 4 beats 1, 1 beats 2, and 2 beats 3.
                            If Math.Round(Vena_Loc.Vx, 2) > 0 And Vena_Loc.X(siguenteit_local) > Local_En_Curso.Profundidad_Local Then
                                Ultimo_choque = 3
                            End If
                            If Math.Round(Vena_Loc.Vy, 2) > 0 And Vena_Loc.Y(siguenteit_local) > Local_En_Curso.Anchura_Local Then
                                Ultimo_choque = 2
                            End If
                            If Math.Round(Vena_Loc.Vx, 2) < 0 And Vena_Loc.X(siguenteit_local) < 0 Then
                                Ultimo_choque = 1
                            End If
                            If Math.Round(Vena_Loc.Vy, 2) < 0 And Vena_Loc.Y(siguenteit_local) < 0 Then
                                Ultimo_choque = 4
                            End If

                            ' Each crossing counts toward the loop's wall limit; Iteracion_Choque
                            ' is overwritten at every hit, so it ends as the step of the last wall
                            ' hit.
                            If Ultimo_choque > 0 Then
                                Vena_Loc.Ultima_Pared_Chocada = Ultimo_choque
                                Vena_Loc.N_choque_Pared += 1
                                Vena_Loc.Iteracion_Choque = siguenteit_local
                            End If

                            'Choque entre venas, el impacto forza una trayectoria ortogonal al impacto
                            Dim Otra_Vena As Boolean = False
                            ' A jet that has travelled its Distancia_Choque_Vena from its start
                            ' along X, or else along Y, meets the facing jet. Its position is
                            ' clamped to exactly that distance; for example, start X 2, distance 2
                            ' and Vx > 0 give X = 4.
                            If Not choquedif And Not Vena_Loc.Vx = 0 And Not Vena_Loc.Distancia_Choque_Vena = 0 And Math.Abs(Vena_Loc.X(siguenteit_local) - Vena_Loc.X(0)) >= Vena_Loc.Distancia_Choque_Vena Then
                                Otra_Vena = True
                                Vena_Loc.X(siguenteit_local) = Vena_Loc.X(0) + Math.Sign(Vena_Loc.Vx) * Vena_Loc.Distancia_Choque_Vena

                            ElseIf Not choquedif And Not Vena_Loc.Vy = 0 And Not Vena_Loc.Distancia_Choque_Vena = 0 And Math.Abs(Vena_Loc.Y(siguenteit_local) - Vena_Loc.Y(0)) >= Vena_Loc.Distancia_Choque_Vena Then
                                Otra_Vena = True
                                Vena_Loc.Y(siguenteit_local) = Vena_Loc.Y(0) + Math.Sign(Vena_Loc.Vy) * Vena_Loc.Distancia_Choque_Vena
                            End If

                            ' On impact the jet turns vertical. At the ceiling it goes down and at
                            ' the floor it goes up. In between it follows the sign of its last
                            ' heading when that heading is more than 10 degrees from horizontal;
                            ' otherwise it goes down, or up when Delta_T > 0. Horizontal motion
                            ' then stops, and the speed and distance at impact are kept for the
                            ' post-impact decay.
                            If Otra_Vena Then
                                If Vena_Loc.Z(siguenteit_local) >= Local_En_Curso.Altura_Local Then
                                    Vena_Loc.Vz = -1
                                ElseIf Vena_Loc.Z(siguenteit_local) <= 0 Then
                                    Vena_Loc.Vz = 1
                                Else
                                    Dim Coseno_Angulo_de_Prueba As Single = Math.Cos(10 * Conv_Radian)
                                    If Math.Abs(Math.Cos(Vena_Loc.Angulo_Orientacion_Vena(siguenteit_local - 1))) < Coseno_Angulo_de_Prueba Then
                                        If Math.Sin(Vena_Loc.Angulo_Orientacion_Vena(siguenteit_local - 1)) > 0 Then
                                            Vena_Loc.Vz = 1
                                        Else
                                            Vena_Loc.Vz = -1
                                        End If
                                    Else
                                        Vena_Loc.Vz = -1
                                        If Local_En_Curso.Delta_T > 0 Then Vena_Loc.Vz = 1
                                    End If
                                End If
                                Vena_Loc.Vena_Adherente = True
                                ' The vertical opening is cut to half its previous value times the
                                ' |sin| of the last heading.
                                Vena_Loc.Abertura_Vertical(siguenteit_local) = Vena_Loc.Abertura_Vertical(siguenteit_local - 1) * Math.Abs(Math.Sin(Vena_Loc.Angulo_Orientacion_Vena(siguenteit_local - 1))) / 2
                                choquedif = True
                                Vena_Loc.Velocidad_En_Choque_Vena = Vena_Loc.V(siguenteit_local)
                                Vena_Loc.Vx = 0
                                Vena_Loc.Vy = 0
                                Vena_Loc.Recorrido_En_Choque_Vena = Vena_Loc.Recorrido
                            End If

                            'Efecto Coanda
                            If Resultados_Impulsion.Efecto_Coanda And Vena_Loc.N_choque_Pared < 1 And Not choquedif Then
                                ' Coanda attachment applies only before any wall or jet impact and
                                ' is staged by s against Xa; later stages overwrite earlier ones
                                ' within the same step. With Xa = 4: up to s = 1 the jet may not
                                ' sink; from 1 to 2 it climbs toward the ceiling at (Altura_Local
                                ' − Z0)/(Xa·(K5 − K4)) per unit step; from 2 to 4 it is pinned at
                                ' the ceiling; past 4 it detaches with a 12-degree opening and
                                ' follows the drift equation again.
                                If Vena_Loc.Recorrido <= Vena_Loc.Xa Then
                                    Vena_Loc.Vena_Adherente = False

                                    If Vena_Loc.Z(siguenteit_local) < Vena_Loc.Z(siguenteit_local - 1) Then
                                        Vena_Loc.Z(siguenteit_local) = Vena_Loc.Z(siguenteit_local - 1)
                                    End If

                                End If
                                If Vena_Loc.Recorrido > Vena_Loc.Xa * K4 Then
                                    Vena_Loc.Z(siguenteit_local) = Vena_Loc.Z(siguenteit_local - 1) + (Local_En_Curso.Altura_Local - Vena_Loc.Z(0)) / (Vena_Loc.Xa * (K5 - K4)) * Vena_Loc.V(siguenteit_local - 1) * Distancia_iteraccion
                                    Vena_Loc.Vena_Adherente = False

                                End If
                                If Vena_Loc.Recorrido > Vena_Loc.Xa * K5 Then
                                    Vena_Loc.Z(siguenteit_local) = Local_En_Curso.Altura_Local
                                    Vena_Loc.Vena_Adherente = True

                                End If
                                If Vena_Loc.Recorrido > Vena_Loc.Xa Then
                                    Vena_Loc.Vena_Adherente = False
                                    Vena_Loc.Angulo_Abertura_Vertical = 12 * Conv_Radian
                                    Vena_Loc.Z(siguenteit_local) = Vena_Loc.Z(siguenteit_local - 1) + Vena_Loc.Vz * Vena_Loc.V(siguenteit_local - 1) * Distancia_iteraccion + 0.065 * Vena_Loc.Ar0 * (Vena_Loc.Recorrido ^ 3 - (Vena_Loc.Recorrido - Distancia_iteraccion * Vena_Loc.V(siguenteit_local - 1)) ^ 3) / (Vena_Loc.D0 ^ 2)
                                End If
                            End If


                            ' A wall hit turns the jet vertical by the same rule as a jet impact,
                            ' places it exactly on the wall and zeroes the component across that
                            ' wall; Ultimo_choque is cleared afterwards.
                            If Ultimo_choque > 0 Then
                                If Vena_Loc.Z(siguenteit_local) >= Local_En_Curso.Altura_Local Then
                                    Vena_Loc.Vz = -1
                                ElseIf Vena_Loc.Z(siguenteit_local) <= 0 Then
                                    Vena_Loc.Vz = 1
                                Else
                                    Dim Coseno_Angulo_de_Prueba As Single = Math.Cos(10 * Conv_Radian)
                                    If Math.Abs(Math.Cos(Vena_Loc.Angulo_Orientacion_Vena(siguenteit_local - 1))) < Coseno_Angulo_de_Prueba Then
                                        If Math.Sin(Vena_Loc.Angulo_Orientacion_Vena(siguenteit_local - 1)) > 0 Then
                                            Vena_Loc.Vz = 1
                                        Else
                                            Vena_Loc.Vz = -1
                                        End If
                                    Else
                                        Vena_Loc.Vz = -1
                                        If Local_En_Curso.Delta_T > 0 Then Vena_Loc.Vz = 1
                                    End If
                                End If
                                Vena_Loc.Vena_Adherente = True

                                'En caso de choque definimos la abertura con la que el deflector horizontal la transforma,
                                'En un choque vertical se asume toda la abertura, en uno horizontal se anula.
                                'Esta función, no forma parte del calculo, sino que sirve para que el grafico de venas se vea correctamente
                                Vena_Loc.Abertura_Vertical(siguenteit_local) = Vena_Loc.Abertura_Vertical(siguenteit_local - 1) * Math.Abs(Math.Sin(Vena_Loc.Angulo_Orientacion_Vena(siguenteit_local - 1))) / 2

                                Select Case Ultimo_choque
                                    Case Is = 1
                                        Vena_Loc.X(siguenteit_local) = 0
                                        Vena_Loc.Vx = 0

                                    Case Is = 2
                                        Vena_Loc.Y(siguenteit_local) = Local_En_Curso.Anchura_Local
                                        Vena_Loc.Vy = 0

                                    Case Is = 3
                                        Vena_Loc.X(siguenteit_local) = Local_En_Curso.Profundidad_Local
                                        Vena_Loc.Vx = 0

                                    Case Is = 4
                                        Vena_Loc.Y(siguenteit_local) = 0
                                        Vena_Loc.Vy = 0

                                End Select
                                choque = True
                                Ultimo_choque = 0
                            End If

                            'Altura del techo
                            If Vena_Loc.Z(siguenteit_local) > Local_En_Curso.Altura_Local Then
                                ' Crossing the ceiling clamps Z to it. At a wall, the jet turns
                                ' down if it was heading into that wall; otherwise it runs along
                                ' the ceiling away from it. When several walls match, the later
                                ' test wins (2 over 4, 4 over 3, 3 over 1). Away from walls, the
                                ' horizontal part is rescaled to unit length and Vz set to zero:
                                ' Vx 0.6 and Vy 0.3 become about 0.894 and 0.447.
                                Vena_Loc.Vena_Adherente = True
                                Vena_Loc.Z(siguenteit_local) = Local_En_Curso.Altura_Local
                                Dim Z_choque_techo As Integer = 0

                                'Proyectamos la zona de choque del techo
                                ' Caso en que X=0, en este caso E==1
                                If Vena_Loc.X(siguenteit_local) <= 0 Then Z_choque_techo = 1
                                'Caso en que X=Profundidad del local, en este caso E==3
                                If Vena_Loc.X(siguenteit_local) >= Local_En_Curso.Profundidad_Local Then Z_choque_techo = 3
                                'Caso en que Y=0, en este caso E==4
                                If Vena_Loc.Y(siguenteit_local) <= 0 Then Z_choque_techo = 4
                                'Caso en que Y=anchura del local, en este caso E==2
                                If Vena_Loc.Y(siguenteit_local) >= Local_En_Curso.Anchura_Local Then Z_choque_techo = 2

                                If Z_choque_techo > 0 Then

                                    Select Case Z_choque_techo
                                        Case Is = 1
                                            If Vena_Loc.Vx < 0 Then
                                                Vena_Loc.Vz = -1
                                                Vena_Loc.Vx = 0
                                                Vena_Loc.Vy = 0
                                            Else
                                                Vena_Loc.Vz = 0
                                                Vena_Loc.Vx = 1
                                                Vena_Loc.Vy = 0
                                            End If
                                        Case Is = 2
                                            If Vena_Loc.Vy > 0 Then
                                                Vena_Loc.Vz = -1
                                                Vena_Loc.Vx = 0
                                                Vena_Loc.Vy = 0
                                            Else
                                                Vena_Loc.Vz = 0
                                                Vena_Loc.Vx = 0
                                                Vena_Loc.Vy = -1
                                            End If
                                        Case Is = 3
                                            If Vena_Loc.Vx > 0 Then
                                                Vena_Loc.Vz = -1
                                                Vena_Loc.Vx = 0
                                                Vena_Loc.Vy = 0
                                            Else
                                                Vena_Loc.Vz = 0
                                                Vena_Loc.Vx = -1
                                                Vena_Loc.Vy = 0
                                            End If
                                        Case Is = 4
                                            If Vena_Loc.Vy < 0 Then
                                                Vena_Loc.Vz = -1
                                                Vena_Loc.Vx = 0
                                                Vena_Loc.Vy = 0
                                            Else
                                                Vena_Loc.Vz = 0
                                                Vena_Loc.Vx = 0
                                                Vena_Loc.Vy = 1
                                            End If
                                    End Select
                                    Z_choque_techo = 0
                                Else
                                    If Not Vena_Loc.Vx = 0 Or Not Vena_Loc.Vy = 0 Then
                                        Dim Modulo_Velocidad As Single = 1 / Math.Sqrt(Vena_Loc.Vx ^ 2 + Vena_Loc.Vy ^ 2)
                                        Vena_Loc.Vx = Modulo_Velocidad * Vena_Loc.Vx
                                        Vena_Loc.Vy = Modulo_Velocidad * Vena_Loc.Vy
                                    End If
                                    Vena_Loc.Vz = 0
                                    choque = True

                                End If

                            End If

                            ' The floor counts as a wall hit: Z is clamped to 0 and Vz cleared. If
                            ' the previous point lay within 0.1 of a wall, one horizontal
                            ' component is turned away from it, checking far X, near X, near Y and
                            ' far Y in that order; otherwise the direction is kept.
                            If Math.Round(Vena_Loc.Z(siguenteit_local), 2) < 0 Then
                                Vena_Loc.Vena_Adherente = True
                                choque = True
                                Vena_Loc.Z(siguenteit_local) = 0 'Para venas adheridas al suelo
                                Vena_Loc.N_choque_Pared += 1
                                Vena_Loc.Vz = 0

                                If Vena_Loc.X(siguenteit_local - 1) > Local_En_Curso.Profundidad_Local - 0.1 Then
                                    Vena_Loc.Vx = -1
                                ElseIf Vena_Loc.X(siguenteit_local - 1) < 0.1 Then
                                    Vena_Loc.Vx = 1
                                ElseIf Vena_Loc.Y(siguenteit_local - 1) < 0.1 Then
                                    Vena_Loc.Vy = 1
                                ElseIf Vena_Loc.Y(siguenteit_local - 1) > Local_En_Curso.Anchura_Local - 0.1 Then
                                    Vena_Loc.Vy = -1
                                End If
                                choque = True
                            End If
                            'Fin Condiciones Límites

                            'Angulo de abertura vertical de la vena
                            If Vena_Loc.Vena_Adherente Or Vena_Loc.Choque_Otra_Vena Then
                                ' Attached or impacted jets spread vertically at 10 degrees from
                                ' this step on, until a Coanda detachment sets 12 again.
                                Vena_Loc.Angulo_Abertura_Vertical = 10 * Conv_Radian
                            End If

                            ' The horizontal opening grows the same way from
                            ' Angulo_Abertura_Horizontal.
                            Vena_Loc.Abertura_Horizontal(siguenteit_local) = Math.Tan(Vena_Loc.Angulo_Abertura_Horizontal) * Vena_Loc.V(siguenteit_local - 1) * Distancia_iteraccion + Vena_Loc.Abertura_Horizontal(siguenteit_local - 1)

                            'Estudio para sacar la máxima velocidad dentro de la zona de confort en cortocircuito
                            Dim Transformada_X, Transformada_Y, Transformada_Z As Boolean
                            ' Dentro means the point lies in the occupied zone: strictly between
                            ' the clearances of walls 1 and 3 in X and of walls 4 and 2 in Y, and
                            ' below Altura_Maxima_Zona_Ocupada. No lower height bound is tested
                            ' here.
                            Transformada_X = ((Vena_Loc.X(siguenteit_local) < (Local_En_Curso.Profundidad_Local - Distancias_maximas(3)))) And (Vena_Loc.X(siguenteit_local) > Distancias_maximas(1))
                            Transformada_Y = (Vena_Loc.Y(siguenteit_local) > Distancias_maximas(4)) And (Vena_Loc.Y(siguenteit_local) < (Local_En_Curso.Anchura_Local - Distancias_maximas(2)))
                            Transformada_Z = Vena_Loc.Z(siguenteit_local) < Local_En_Curso.Altura_Maxima_Zona_Ocupada
                            Vena_Loc.Dentro = Transformada_X And Transformada_Y And Transformada_Z

                            ' Only the first step inside is kept, since on later steps
                            ' Iteracion_dentro is already positive.
                            If Vena_Loc.Iteracion_dentro <= 0 And Vena_Loc.Dentro Then Vena_Loc.Iteracion_dentro = siguenteit_local

                            If Ultimo_choque > 0 And Vena_Loc.Iteracion_Choque <= 0 Then
                                Vena_Loc.Vt = Vena_Loc.V(siguenteit_local)
                                Vena_Loc.Iteracion_Choque = siguenteit_local
                            End If

                            'Calculo de las orintaciones de las venas

                            If Not Vena_Loc.X(siguenteit_local) = Vena_Loc.X(siguenteit_local - 1) And Not Vena_Loc.Vx = 0 Then
                                ' Heading in the vertical plane of motion is the atan of dZ over
                                ' dX (or dY), shifted by PI when moving toward negative X (or Y)
                                ' so the angle keeps its direction. A step with no horizontal
                                ' movement gets ±PI/2 by the sign of Vz.
                                Vena_Loc.Angulo_Orientacion_Vena(siguenteit_local) = Math.Atan(((Vena_Loc.Z(siguenteit_local) - Vena_Loc.Z(siguenteit_local - 1))) / ((Vena_Loc.X(siguenteit_local) - Vena_Loc.X(siguenteit_local - 1))))
                                If Vena_Loc.Vx < 0 Then Vena_Loc.Angulo_Orientacion_Vena(siguenteit_local) = Math.PI + Vena_Loc.Angulo_Orientacion_Vena(siguenteit_local)

                            ElseIf Not Vena_Loc.Y(siguenteit_local) = Vena_Loc.Y(siguenteit_local - 1) And Not Vena_Loc.Vy = 0 Then
                                Vena_Loc.Angulo_Orientacion_Vena(siguenteit_local) = Math.Atan(((Vena_Loc.Z(siguenteit_local) - Vena_Loc.Z(siguenteit_local - 1))) / ((Vena_Loc.Y(siguenteit_local) - Vena_Loc.Y(siguenteit_local - 1))))
                                If Vena_Loc.Vy < 0 Then Vena_Loc.Angulo_Orientacion_Vena(siguenteit_local) = Math.PI + Vena_Loc.Angulo_Orientacion_Vena(siguenteit_local)
                            Else
                                Vena_Loc.Angulo_Orientacion_Vena(siguenteit_local) = -Math.PI / 2
                                If Vena_Loc.Vz > 0 Then Vena_Loc.Angulo_Orientacion_Vena(siguenteit_local) = Math.PI / 2
                            End If

                            ' The loop tests V at the previous index, so after this increment it
                            ' checks the speed just computed.
                            siguenteit_local += 1
                        Loop
                    End If
                    'Encontrar el primer choque, ya sea con una pared o con una iteración dentro de la zona de confort
                    Vena_Loc.Iteraciones = siguenteit_local - 1

                    ' Points back at the last computed step, the end point used below when a wall
                    ' hit is projected onto the zone boundary.
                    siguenteit_local = siguenteit_local - 1

                    ' The wall-hit speed is reduced by Factor_Choque_Pared, and the entry speed is
                    ' the speed at the first step inside the zone. When there was no wall hit or
                    ' no entry, index 0 is read instead.
                    Dim Signo_velocidad_maxima As Single = Vena_Loc.V(Vena_Loc.Iteracion_Choque) / Plantilla_Impulsion.Factor_Choque_Pared
                    Dim Velocidad_confort As Single = Vena_Loc.V(Vena_Loc.Iteracion_dentro)
                    Dim Confort_antes_choque As Boolean = True
                    Dim Velocidad_Comparada As Single

                    ' Entering the zone before the recorded wall hit, or with no hit at all, makes
                    ' the entry point the result, with its height raised to at least
                    ' Altura_Minima_Zona_Ocupada.
                    If Vena_Loc.Iteracion_dentro > 0 And (Vena_Loc.Iteracion_dentro < Vena_Loc.Iteracion_Choque Or Vena_Loc.Iteracion_Choque = 0) Then
                        Confort_antes_choque = True
                        Multiplicador_velocidad = Vena_Loc.Iteracion_dentro

                        Vena_Loc.Vt = Velocidad_confort
                        'Guardar los valores maximo
                        Vena_Loc.Vmax = Vena_Loc.Vt
                        Vena_Loc.Xmax = Vena_Loc.X(Multiplicador_velocidad)
                        Vena_Loc.Ymax = Vena_Loc.Y(Multiplicador_velocidad)
                        Vena_Loc.Zmax = Vena_Loc.Z(Multiplicador_velocidad)

                        If Vena_Loc.Zmax < Local_En_Curso.Altura_Minima_Zona_Ocupada Then Vena_Loc.Zmax = Local_En_Curso.Altura_Minima_Zona_Ocupada
                    Else
                        ' Otherwise the smaller of the reduced wall speed and the entry speed
                        ' decides. Example: wall speed 3 with factor 2 gives 1.5. An entry speed
                        ' of 0.8 wins and the entry point is kept, while an entry speed of 2 loses
                        ' and the wall result is used.
                        If Vena_Loc.Iteracion_dentro > 0 Then

                            Velocidad_Comparada = Math.Min(Signo_velocidad_maxima, Velocidad_confort)
                            If Velocidad_Comparada = Velocidad_confort Then
                                Confort_antes_choque = True

                                Multiplicador_velocidad = Vena_Loc.Iteracion_dentro

                                Vena_Loc.Vt = Velocidad_confort
                                'Guardar los valores maximo
                                Vena_Loc.Vmax = Vena_Loc.Vt
                                Vena_Loc.Xmax = Vena_Loc.X(Multiplicador_velocidad)
                                Vena_Loc.Ymax = Vena_Loc.Y(Multiplicador_velocidad)
                                Vena_Loc.Zmax = Vena_Loc.Z(Multiplicador_velocidad)
                                If Vena_Loc.Zmax < Local_En_Curso.Altura_Minima_Zona_Ocupada Then Vena_Loc.Zmax = Local_En_Curso.Altura_Minima_Zona_Ocupada
                            Else
                                Confort_antes_choque = False
                                Multiplicador_velocidad = Vena_Loc.Iteracion_Choque

                                ' The wall result sits on the zone boundary facing the wall that
                                ' was hit, with the coordinate along that wall taken from the last
                                ' point and clamped into the zone. For example, wall 3 puts Xmax
                                ' at the depth minus its clearance.
                                Vena_Loc.Vmax = Vena_Loc.V(Vena_Loc.Iteracion_Choque) / Plantilla_Impulsion.Factor_Choque_Pared
                                'Guardar los valores maximo
                                Select Case Vena_Loc.Ultima_Pared_Chocada
                                    Case Is = 1
                                        Vena_Loc.Xmax = Distancias_maximas(1)
                                        If Vena_Loc.Y(siguenteit_local) < Distancias_maximas(4) Then
                                            Vena_Loc.Ymax = Distancias_maximas(4)
                                        ElseIf Vena_Loc.Y(siguenteit_local) > Local_En_Curso.Anchura_Local - Distancias_maximas(2) Then
                                            Vena_Loc.Ymax = Local_En_Curso.Anchura_Local - Distancias_maximas(2)
                                        Else
                                            Vena_Loc.Ymax = Vena_Loc.Y(siguenteit_local)
                                        End If

                                    Case Is = 2
                                        Vena_Loc.Ymax = Local_En_Curso.Anchura_Local - Distancias_maximas(2)
                                        If Vena_Loc.X(siguenteit_local) < Distancias_maximas(1) Then
                                            Vena_Loc.Xmax = Distancias_maximas(1)
                                        ElseIf Vena_Loc.X(siguenteit_local) > Local_En_Curso.Profundidad_Local - Distancias_maximas(3) Then
                                            Vena_Loc.Xmax = Local_En_Curso.Profundidad_Local - Distancias_maximas(3)
                                        Else
                                            Vena_Loc.Xmax = Vena_Loc.X(siguenteit_local)
                                        End If

                                    Case Is = 3
                                        Vena_Loc.Xmax = Local_En_Curso.Profundidad_Local - Distancias_maximas(3)
                                        If Vena_Loc.Y(siguenteit_local) < Distancias_maximas(4) Then
                                            Vena_Loc.Ymax = Distancias_maximas(4)
                                        ElseIf Vena_Loc.Y(siguenteit_local) > Local_En_Curso.Anchura_Local - Distancias_maximas(2) Then
                                            Vena_Loc.Ymax = Local_En_Curso.Anchura_Local - Distancias_maximas(2)
                                        Else
                                            Vena_Loc.Ymax = Vena_Loc.Y(siguenteit_local)
                                        End If

                                    Case Is = 4
                                        Vena_Loc.Ymax = Distancias_maximas(4)
                                        If Vena_Loc.X(siguenteit_local) < Distancias_maximas(1) Then
                                            Vena_Loc.Xmax = Distancias_maximas(1)
                                        ElseIf Vena_Loc.X(siguenteit_local) > Local_En_Curso.Profundidad_Local - Distancias_maximas(3) Then
                                            Vena_Loc.Xmax = Local_En_Curso.Profundidad_Local - Distancias_maximas(3)
                                        Else
                                            Vena_Loc.Xmax = Vena_Loc.X(siguenteit_local)
                                        End If


                                End Select

                                ' Height is set midway between Altura_Minima_Zona_Ocupada and
                                ' Altura_Maxima_Zona_Ocupada.
                                Vena_Loc.Zmax = (Local_En_Curso.Altura_Maxima_Zona_Ocupada + Local_En_Curso.Altura_Minima_Zona_Ocupada) / 2

                            End If


                        Else
                            ' A jet that never enters the zone scores zero and so can never pass
                            ' the comparison below.
                            Velocidad_Comparada = 0
                            Vena_Loc.Vt = 0
                            Vena_Loc.Vmax = 0

                        End If

                    End If


                    'el problema de guardar la cantidad minima está relacionado con las venas que no están dentro de la zona de confort
                    'y qeu por lo tanto supone velocidad minima nula
                    'y que a la vez existe alguna vena dentro de la zona de confort, por lo que esta última nunca es sobrepasada por la anterior

                    'Para las venas que no han alcanzado el confort facilmente hay que complicarse un poco más, la razón es que el grafico 
                    'no siempre refleja la máxima velocidad.
                    'Si se quiere tener siempre el valor máximo dentro de la zona de confort, aun teniendo 15m/s, deben marcarse como valor
                    'obtenido dentro de la zona de confort, pues proyectarlo sobre la zona de choque alejaría este valor de la realidad

                    'Hay que marcar dos estudios, venas cuya velocidad siempre es inferior a velocidad mínima en zona de confort
                    'Y venas que pueden superar la velocidad mínima en zona de confort, pero que antes de llegar a ello chocan sin estar ni cerca

                    If Vena_Loc.Vmax > Resultados_Impulsion.Vel_max * 0.98 And Not Vena_Loc.Vt_Alcanzado Then
                        ' A jet replaces the stored maximum when it exceeds 98 % of it, so a
                        ' slightly lower jet can still take over: with Vel_max 2.0, a new 1.97 (>
                        ' 1.96) is stored. The winner's point goes into the slots for its own i, j
                        ' and d. Vel_res becomes 0.66 of the new maximum, and Delta_Tx takes the
                        ' jet's T at the chosen step.
                        Resultados_Impulsion.X_max(i, j, d) = Vena_Loc.Xmax
                        Resultados_Impulsion.Y_max(i, j, d) = Vena_Loc.Ymax
                        Resultados_Impulsion.Z_max(i, j, d) = Vena_Loc.Zmax
                        Resultados_Impulsion.Vel_max = Vena_Loc.Vmax
                        Resultados_Impulsion.Vel_res = 0.66 * Resultados_Impulsion.Vel_max
                        Resultados_Impulsion.Delta_Tx = Vena_Loc.T(Multiplicador_velocidad)

                        ' Qx comes from the wall-hit step when the wall was hit before the zone
                        ' was entered, otherwise from the entry step.
                        If Not Vena_Loc.Iteracion_Choque = 0 And Vena_Loc.Iteracion_Choque < Vena_Loc.Iteracion_dentro Then
                            Resultados_Impulsion.Qx = Vena_Loc.Q(Vena_Loc.Iteracion_Choque)
                        Else
                            Resultados_Impulsion.Qx = Vena_Loc.Q(Vena_Loc.Iteracion_dentro)
                        End If

                        Vena_Loc.Vt_Alcanzado = True
                    End If
                Next d

            Next j
        Next i

    End Sub
#End Region

    ''' <summary>
    ''' Picks three isoline shades by the sign of Delta_T: greys for zero, blues for negative and
    ''' reds for positive.
    ''' </summary>
    Sub Modif_color(ByVal Local As Estructura_Local)

        Select Case Local.Delta_T

            Case Is = 0
                Calc_Color_Iso1 = Color.FromArgb(232, 232, 232)
                Calc_Color_Iso2 = Color.FromArgb(210, 210, 210)
                Calc_Color_Iso3 = Color.FromArgb(182, 182, 182)

            Case Is < 0
                Calc_Color_Iso1 = Color.FromArgb(192, 208, 226)
                Calc_Color_Iso2 = Color.FromArgb(96, 145, 183)
                Calc_Color_Iso3 = Color.FromArgb(0, 86, 139)

            Case Is > 0
                Calc_Color_Iso1 = Color.FromArgb(248, 194, 168)
                Calc_Color_Iso2 = Color.FromArgb(237, 124, 100)
                Calc_Color_Iso3 = Color.FromArgb(227, 28, 24)

        End Select
    End Sub

    ''' <summary>
    ''' Full refresh of the room view. Colours come first; then, when supply is active, the supply
    ''' calculation, jet initialisation, jet tracing and results update run in that order; drawing
    ''' comes last so it uses the new jets. Inicializar_Venas must come before Calcular_Venas
    ''' because it rebuilds Vena and clears the maxima.
    ''' </summary>
    Public Sub Actualizar_Dibujo(Optional ByVal retraso As Boolean = False)

        MiLocal.CambiarVista()
        Modif_color(Local_En_Curso)

        If Local_En_Curso.Impulsion_Activa Then
            MiImpulsion.Calcular_Impulsion()
            Inicializar_Venas()
            Calcular_Venas()
            MiImpulsion.Actualizar_Resultados(False)
        End If

        MiLocal.Dibujar()

    End Sub

#Region "TrigonometríaEnGrados"
    ''' <summary>
    ''' Clamps Numero into [Minimo, Maximo], with the minimum checked last so it wins when the
    ''' bounds are crossed. Limitar(12, 10, 0) gives 10 and Limitar(2, 1, 3) gives 3. The result is
    ''' returned as Object.
    ''' </summary>
    Public Function Limitar(ByVal Numero As Double, ByVal Maximo As Double, ByVal Minimo As Double)
        Limitar = Numero
        If Numero > Maximo Then
            Limitar = Maximo
        End If
        If Numero < Minimo Then
            Limitar = Minimo
        End If
    End Function


    ''' <summary>
    ''' Rounds the sine to the nearest whole number, giving only -1, 0 or 1, which removes tiny
    ''' residues such as cos(PI/2) in the direction components. Math.Round rounds an exact midpoint
    ''' to the even value.
    ''' </summary>
    Public Function Sinus(ByVal AlfaEnRadianes As Single)
        Return (Math.Round(Math.Sin(AlfaEnRadianes), 0))
    End Function

    ''' <summary>
    ''' Cosine counterpart of Sinus, with the same rounding to -1, 0 or 1.
    ''' </summary>
    Public Function Cosinus(ByVal AlfaEnRadianes As Single)
        Return (Math.Round(Math.Cos(AlfaEnRadianes), 0))
    End Function

    ''' <summary>
    ''' Wraps an integer into 0 .. BaseSeleccionada − 1 by repeatedly adding or subtracting the
    ''' base: Base(-3, 4) gives 1 and Base(9, 4) gives 1. BaseSeleccionada must be positive for the
    ''' loops to end, and the work grows with how far Numero lies outside the range.
    ''' </summary>
    Public Function Base(ByVal Numero As Integer, ByVal BaseSeleccionada As Integer)
        Do While Numero < 0
            Numero += BaseSeleccionada
        Loop
        Do While Numero >= BaseSeleccionada
            Numero -= BaseSeleccionada
        Loop

        Return Numero
    End Function

#End Region

#Region "MostrarDibujoAmpliado"
    ''' <summary>
    ''' Opens a new enlarged-drawing window for the given origin, which is stored in the shared
    ''' Origen_Ampliado. Photo and plan origins, and any unlisted origin, get the small 374 × 362
    ''' size. Geometry, plan-view and section origins get 561 × 543, with the picture box grown by
    ''' half plus a small margin.
    ''' </summary>
    Public Sub Ampliar_Dibujo(ByVal Origen As String)
        Origen_Ampliado = Origen
        MiAmpliado = New Dibujo_Ampliado
        Dim Mostrar As Boolean = False

        Select Case Origen_Ampliado
            Case Is = "Difusion-Foto"
                Mostrar = False
            Case Is = "Difusion-Plano"
                Mostrar = False
            Case Is = "Retorno-Foto"
                Mostrar = False
            Case Is = "Retorno-Plano"
                Mostrar = False
            Case Is = "Difusion-Geometria"
                Mostrar = True
            Case Is = "Ampliar_Vista_Planta"
                Mostrar = True
            Case Is = "Ampliar_Vista_Sección"
                Mostrar = True
        End Select

        With MiAmpliado
            If Not Mostrar Then
                .Width = 374
                .Height = 362
            Else

                .Width = 561
                .Height = 543
                .Agrandado_PictureBox.Width = .Agrandado_PictureBox.Width * (1.5) + 5
                .Agrandado_PictureBox.Height = .Agrandado_PictureBox.Height * (1.5) + 15
            End If
            .Visible = True
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Rebuilds the catalogue for the brand in My.Settings.Marca. It sets fixed table names and
    ''' builds six SELECT texts whose activation, reference and order columns depend on the brand.
    ''' It then empties the six DataTables and refills them over the shared connection. An
    ''' unrecognised brand leaves the previous query texts and logo path in place.
    ''' </summary>
    Public Sub Cambiar_Marca()

        Tabla_Impulsion = "Impulsion"
        Tabla_Retorno = "Retorno"
        Texto_Tabla_Compuerta = "Compuerta"
        Texto_Tabla_Plenum = "Plenum"
        Texto_Tabla_Filtro = "Filtro"
        Texto_Tabla_Acc = "ACC_Montaje"

        Select Case My.Settings.Marca

            Case Is = "Airflow"
                Ruta_Logo = "File:" & Application.StartupPath & "\Fotos\general\Logo_AF.bmp"

                ConsultaFamilia = "SELECT DISTINCT familia,familiaFR,familiaEN,familiaNE FROM " & Tabla_Impulsion & " where Activado = True"
                ConsultaSerie = "SELECT DISTINCT familia,familiaFR,familiaEN,familiaNE,serie,serieFR,serieEN,serieNE FROM " & Tabla_Impulsion & " WHERE Activado=True"
                ConsultaModelo = "SELECT familia,familiaFR,familiaEN,familiaNE,serie,serieFR,serieEN,serieNE,modelo,modeloFR,modeloEN,modeloNE,Referencia,Id,RutaFoto FROM " & Tabla_Impulsion & " WHERE Activado=True ORDER BY Orden"

                ConsultaFamilia_Retorno = "SELECT DISTINCT familia,familiaFR,familiaEN,familiaNE FROM " & Tabla_Retorno & " where Activado = True"
                ConsultaSerie_Retorno = "SELECT DISTINCT familia,familiaFR,familiaEN,familiaNE,serie,serieFR,serieEN,serieNE FROM " & Tabla_Retorno & " WHERE Activado=True"
                ConsultaModelo_Retorno = "SELECT familia,familiaFR,familiaEN,familiaNE,serie,serieFR,serieEN,serieNE,modelo,modeloFR,modeloEN,modeloNE,Referencia,Id,RutaFoto FROM " & Tabla_Retorno & " WHERE Activado=True ORDER BY Orden"

            Case Is = "Daldera"
                Ruta_Logo = "File:" & Application.StartupPath & "\Fotos\general\Logo_Daldera.bmp"

                ConsultaFamilia = "SELECT DISTINCT familia,familiaFR,familiaEN,familiaNE FROM " & Tabla_Impulsion & " where ActivadoDaldera = True"
                ConsultaSerie = "SELECT DISTINCT familia,familiaFR,familiaEN,familiaNE,serie,serieFR,serieEN,serieNE FROM " & Tabla_Impulsion & " WHERE ActivadoDaldera=True"
                ConsultaModelo = "SELECT familia,familiaFR,familiaEN,familiaNE,serie,serieFR,serieEN,serieNE,modelo,modeloFR,modeloEN,modeloNE,RefDaldera,Id,RutaFoto FROM " & Tabla_Impulsion & " WHERE ActivadoDaldera=True ORDER BY Ordre_Daldera"

                ConsultaFamilia_Retorno = "SELECT DISTINCT familia,familiaFR,familiaEN,familiaNE FROM " & Tabla_Retorno & " where ActivadoDaldera = True"
                ConsultaSerie_Retorno = "SELECT DISTINCT familia,familiaFR,familiaEN,familiaNE,serie,serieFR,serieEN,serieNE FROM " & Tabla_Retorno & " WHERE ActivadoDaldera=True"
                ConsultaModelo_Retorno = "SELECT familia,familiaFR,familiaEN,familiaNE,serie,serieFR,serieEN,serieNE,modelo,modeloFR,modeloEN,modeloNE,RefDaldera,Id,RutaFoto FROM " & Tabla_Retorno & " WHERE ActivadoDaldera=True ORDER BY Ordre_Daldera"

            Case Is = "CaltaLio"
                Ruta_Logo = "File:" & Application.StartupPath & "\Fotos\general\Logo_FW.bmp"

                ConsultaFamilia = "SELECT DISTINCT familia,familiaFR,familiaEN,familiaNE FROM " & Tabla_Impulsion & " where ActivadoFG = True"
                ConsultaSerie = "SELECT DISTINCT familia,familiaFR,familiaEN,familiaNE,serie,serieFR,serieEN,serieNE FROM " & Tabla_Impulsion & " WHERE ActivadoFG=True"
                ConsultaModelo = "SELECT familia,familiaFR,familiaEN,familiaNE,serie,serieFR,serieEN,serieNE,modelo,modeloFR,modeloEN,modeloNE,Referencia,Id,RutaFoto FROM " & Tabla_Impulsion & " WHERE ActivadoFG=True ORDER BY Orden"

                ConsultaFamilia_Retorno = "SELECT DISTINCT familia,familiaFR,familiaEN,familiaNE FROM " & Tabla_Retorno & " where ActivadoFG = True"
                ConsultaSerie_Retorno = "SELECT DISTINCT familia,familiaFR,familiaEN,familiaNE,serie,serieFR,serieEN,serieNE FROM " & Tabla_Retorno & " WHERE ActivadoFG=True"
                ConsultaModelo_Retorno = "SELECT familia,familiaFR,familiaEN,familiaNE,serie,serieFR,serieEN,serieNE,modelo,modeloFR,modeloEN,modeloNE,Referencia,Id,RutaFoto FROM " & Tabla_Retorno & " WHERE ActivadoFG=True ORDER BY Orden"

        End Select

        ' Reset drops rows and columns, so each Fill rebuilds the schema from its own query.
        MisFamilias.Reset()
        MisSeries.Reset()
        MisProductos.Reset()
        MisFamilias_Retorno.Reset()
        MisSeries_Retorno.Reset()
        MisProductos_Retorno.Reset()

        ' The connection is opened once for all six fills and closed at the end.
        dBConnection.Open()
        Dim Comando = New OleDb.OleDbDataAdapter(ConsultaFamilia, dBConnection)
        Comando.Fill(MisFamilias)
        Comando = New OleDb.OleDbDataAdapter(ConsultaSerie, dBConnection)
        Comando.Fill(MisSeries)
        Comando = New OleDb.OleDbDataAdapter(ConsultaModelo, dBConnection)
        Comando.Fill(MisProductos)
        ' Column 14 is RutaFoto, the fifteenth field of the model query; each value is replaced by
        ' the first entry of Extraer_Lista with "/" as separator.
        For Each Elemento In MisProductos.Rows
            Dim PNConFT As List(Of String) = Extraer_Lista(Elemento.Item(14).ToString, "/")
            Elemento.Item(14) = PNConFT(0)
        Next

        Comando = New OleDb.OleDbDataAdapter(ConsultaFamilia_Retorno, dBConnection)
        Comando.Fill(MisFamilias_Retorno)
        Comando = New OleDb.OleDbDataAdapter(ConsultaSerie_Retorno, dBConnection)
        Comando.Fill(MisSeries_Retorno)
        Comando = New OleDb.OleDbDataAdapter(ConsultaModelo_Retorno, dBConnection)
        Comando.Fill(MisProductos_Retorno)
        For Each Elemento In MisProductos_Retorno.Rows
            Dim PNConFT As List(Of String) = Extraer_Lista(Elemento.Item(14).ToString, "/")
            Elemento.Item(14) = PNConFT(0)
        Next

        dBConnection.Close()
    End Sub

    ''' <summary>
    ''' Refreshes the selected supply and return diffusers of every room in every zone, then repeats
    ''' the current room's own ids so its refresh comes last. -1 marks a side that is inactive in
    ''' the current room and is skipped.
    ''' </summary>
    Public Sub Actualizar_Marca_Idioma()

        Dim Local_Impulsion As Integer = -1
        Dim Local_retorno As Integer = -1

        If Local_En_Curso.Impulsion_Activa Then
            Local_Impulsion = Local_En_Curso.Id_Difusor_Impulsion
        End If

        If Local_En_Curso.Retorno_Activo Then
            Local_retorno = Local_En_Curso.Id_Difusor_Retorno
        End If

        For Each Parent_Zona As Estructura_Zona In Proyecto.Lista_Zonas
            For Each Local As Estructura_Local In Parent_Zona.Listado_Locales
                If Local.Impulsion_Activa Then
                    MiSeleccion_Difusor.Actualizar_Difusor(Local.Id_Difusor_Impulsion)
                End If
                If Local.Retorno_Activo Then
                    MiSeleccion_Retorno.Actualizar_Difusor_Retorno(Local.Id_Difusor_Retorno)
                End If
            Next
        Next

        If Not Local_Impulsion = -1 Then MiSeleccion_Difusor.Actualizar_Difusor(Local_Impulsion)
        If Not Local_retorno = -1 Then MiSeleccion_Retorno.Actualizar_Difusor_Retorno(Local_retorno)

    End Sub

    ''' <summary>
    ''' Returns the text with every apostrophe removed, so "12'5" gives "125"; all other characters,
    ''' commas included, are kept.
    ''' </summary>
    Public Function Quitar_Comas(ByVal Texto As String)
        Dim Letra As String = ""

        For Indice = 0 To Texto.Length - 1
            If Texto(Indice) <> "'" Then
                Letra += Texto(Indice)
            End If
        Next
        Return Letra
    End Function

    ''' <summary>
    ''' Returns the text between the last backslash and the first "_FT": "C:\fotos\AB_FT.bmp" gives
    ''' "AB". Without "_FT", the first pass keeps all but the last three characters, so "AB.bmp"
    ''' gives "AB."; an input of three characters or fewer gives an empty result.
    ''' </summary>
    Public Function ExtraeNombreDaldera(ByVal NombreLargo As String) As String
        ExtraeNombreDaldera = "" : Dim NombreCorto As String : NombreCorto = "" : Dim ultimas_3_letras As String = ""
        Dim indice As Integer : indice = 0
        ' Each pass reads three characters at indice and appends the one before it, so when "_FT"
        ' is found NombreCorto holds exactly the characters before it.
        Do Until ultimas_3_letras = "_FT" Or indice > NombreLargo.Length - 3
            ultimas_3_letras = NombreLargo(indice) + NombreLargo(indice + 1) + NombreLargo(indice + 2)
            If indice > 0 Then NombreCorto += NombreLargo(indice - 1)
            indice += 1
        Loop

        'De NombreCorto damos la vuelta y ya está.
        Dim Ninv As String : Ninv = ""
        ' Reading backwards stops at the first "\" or at the start. An empty text before "_FT"
        ' gives an empty result.
        indice = 0
        Do Until indice >= NombreCorto.Length OrElse NombreCorto(NombreCorto.Length - indice - 1) = "\"
            Ninv += NombreCorto(NombreCorto.Length - indice - 1)
            indice += 1
        Loop
        NombreCorto = ""
        ' Ninv was built backwards, so reading it from the end restores the original order.
        For i = 0 To Ninv.Length - 1
            NombreCorto += Ninv(Ninv.Length - i - 1)
        Next
        ExtraeNombreDaldera = NombreCorto
    End Function
    ''' <summary>
    ''' Returns the part after the last "\": "C:\fotos\AB12.bmp" gives "AB12.bmp". An empty
    ''' NombreLargo gives an empty result.
    ''' </summary>
    Public Function ExtraeNombreAF(ByVal NombreLargo As String) As String
        Dim indice As Integer : indice = 0 : Dim NombreCorto As String : NombreCorto = ""
        ' Collects characters from the end back to the first backslash in reverse order; the
        ' following loop reverses them back.
        Do Until indice >= NombreLargo.Length OrElse NombreLargo(NombreLargo.Length - indice - 1) = "\"
            NombreCorto += NombreLargo(NombreLargo.Length - indice - 1)
            indice += 1
        Loop
        ExtraeNombreAF = ""
        For i = 0 To NombreCorto.Length - 1
            ExtraeNombreAF += NombreCorto(NombreCorto.Length - i - 1)
        Next
    End Function

End Module
