''' <summary>
''' Turns the project's zones and rooms into report data and writes it to Access tables through
''' dBConnection. Rellenar_Tabla_Proyecto and Rellenar_Tabla_Especificacion each build a fresh
''' in-memory DataTable from Proyecto. Actualizar_Tabla_Access and
''' Actualizar_Tabla_Access_Especificacion call them, empty the matching Access table and insert
''' every row by column position. Imprimir_Local builds, without executing it, a parameterized
''' INSERT holding one room's detailed supply or return results. dP_LimitadoSinUnidad and
''' LwA_LimitadoSinUnidad turn pressures and sound levels into capped display text, and all three
''' paths use them, so changing a cap changes every report.
''' </summary>
Module Module_Imprimir

    ''' <summary>
    ''' Holds the nine-column summary table (eight language-dependent names plus ORDEN).
    ''' Rellenar_Tabla_Proyecto replaces it on each call and Actualizar_Tabla_Access then reads it.
    ''' </summary>
    Private Tabla_Proyecto As DataTable
    ''' <summary>
    ''' Holds the four-column specification table. Rellenar_Tabla_Especificacion replaces it on each
    ''' call and Actualizar_Tabla_Access_Especificacion then reads it.
    ''' </summary>
    Private Tabla_Especificacion As DataTable


    ''' <summary>
    ''' Rebuilds Tabla_Proyecto and then replaces the whole contents of the Access table Proyecto
    ''' with its rows. The Open call comes before the Try, so Close in the Finally only runs once
    ''' the connection has opened. After that, a failing DELETE or INSERT still closes it and the
    ''' exception reaches the caller.
    ''' </summary>
    Public Sub Actualizar_Tabla_Access()

        Rellenar_Tabla_Proyecto()

        'LLENAMOS TABLA EN ACCESS
        Dim QueryOleDB As String
        Dim accessCommand As OleDb.OleDbCommand

        'Vaciamos tabla
        QueryOleDB = "DELETE * FROM Proyecto"
        ' The DELETE runs before any insert, so the Access table ends up with only this run's rows
        ' and never mixes them with a previous project.
        accessCommand = New OleDb.OleDbCommand(QueryOleDB, dBConnection)
        'abrimos la conexion
        dBConnection.Open()
        Try
        ' Runs inside the Try so that a failure here still reaches the Finally and closes the
        ' shared connection.
        accessCommand.ExecuteNonQuery()

        Dim SQL As String
        Dim command As OleDb.OleDbCommand

        Dim contador_Orden As Integer = 0 'Este contador se usara para separar las filas que son retornos (que iran en gris en el report), de las impulsiones (en negro)
        For Each row As DataRow In Tabla_Proyecto.Rows
            ' OleDb placeholders are positional: the nine question marks take the parameters in
            ' the order they are added. So the column list here must follow the column order of
            ' Tabla_Proyecto, whose localized names are never used for matching.
            SQL = "INSERT INTO Proyecto (Zona,NombreLocal,Modo,Caudal,Cantidad,Referencia,dP,LwA,Orden) VALUES (?,?,?,?,?,?,?,?,?)"
            command = New OleDb.OleDbCommand(SQL, dBConnection)
            ' The range 0 to 8 must cover exactly the columns created by Rellenar_Tabla_Proyecto.
            ' Adding a column there needs a change here and in the column list above.
            For col = 0 To 8
                ' Every value is sent as text. Cells left unset on rooms with neither supply nor
                ' return are DBNull, and DBNull.ToString gives an empty string, so those rows
                ' insert blanks rather than failing.
                command.Parameters.AddWithValue("?", row(col).ToString)
            Next
            command.ExecuteNonQuery()
            contador_Orden += 1
        Next

        'CERRAMOS LA CONEXION
        Finally
        dBConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Flattens Proyecto into one summary row per active supply and per active return of each room,
    ''' in zone order and room order, supply before return. A room with neither active still gets
    ''' one row holding only its zone and name. ORDEN numbers the rows from 0 in creation order. For
    ''' example, room A with both active and room B with neither give A supply 0, A return 1, B 2.
    ''' </summary>
    Public Sub Rellenar_Tabla_Proyecto()

        ' Building a new table on every call is what throws away the rows of an earlier call.
        ' Without it, repeated calls would append duplicates.
        Tabla_Proyecto = New Data.DataTable
        Tabla_Proyecto.Clear() 'Importante vaciar los nuevos datos por si se hace samplify y otra vez complex, para que no se dupliquen datos

        'Crear columnas
        For i = 0 To 7 Step 1
            Tabla_Proyecto.Columns.Add()
            ' The first eight headers come from Nombre_Columnas_Proyecto, indexed by the language
            ' ValorIdioma and the column position.
            Tabla_Proyecto.Columns(i).ColumnName = Nombre_Columnas_Proyecto(ValorIdioma, i)
        Next
        Tabla_Proyecto.Columns.Add()
        ' The ninth column has a fixed name so that it reads the same whatever the language.
        Tabla_Proyecto.Columns(8).ColumnName = "ORDEN"

        Dim contador_Orden As Integer = 0 'Este contador se usara para separar las filas que son retornos (que iran en gris en el report), de las impulsiones (en negro)
        ' The loops use indices rather than For Each, and read each room through
        ' Proyecto.Lista_Zonas on every access.
        For zona = 0 To Proyecto.Lista_Zonas.Count - 1 Step 1
            For item = 0 To Proyecto.Lista_Zonas(zona).Listado_Locales.Count - 1 Step 1

                Dim Row_Temporal As DataRow
                Dim Zona_temporal As String
                Dim Nombre_Temporal As String
                Dim LwA_Temporal As Single
                Dim LwA_Temporal_Retorno As Single
                Dim Local_A_Evaluar As Estructura_Local
                Local_A_Evaluar = Proyecto.Lista_Zonas.Item(zona).Listado_Locales.Item(item)

                ' A room can produce both a supply row and a return row. The two If blocks are
                ' independent, not an If/Else.
                If Local_A_Evaluar.Impulsion_Activa = True Then
                    'Creamos nueva fila
                    Tabla_Proyecto.Rows.Add()
                    ' Rows.Add() with no arguments appends an empty row, and the last row is then
                    ' filled in place by column index.
                    Row_Temporal = Tabla_Proyecto.Rows(Tabla_Proyecto.Rows.Count - 1)
                    Zona_temporal = Proyecto.Lista_Zonas(zona).Nombre_Zona
                    Nombre_Temporal = Local_A_Evaluar.Nombre_Local

                    Row_Temporal(0) = Proyecto.Lista_Zonas(zona).Nombre_Zona
                    Row_Temporal(1) = Local_A_Evaluar.Nombre_Local
                    Row_Temporal(2) = Impulsion_Texto(ValorIdioma) 'Imp o Ret
                    ' Math.Round with no mode rounds halves to even, so a flow of 12.5 shows as 12
                    ' and 13.5 as 14.
                    Row_Temporal(3) = Math.Round(Local_A_Evaluar.Q_Total, 0)  'Q
                    Row_Temporal(4) = Local_A_Evaluar.Parametros_Impulsion_Local.N_Difusores_Impulsion  'N_Dif
                    Row_Temporal(5) = Local_A_Evaluar.ReferenciaCompletaImpulsion  'Referencia
                    ' Only the first pressure value is shown. The diffusion type passed alongside
                    ' selects the cap applied by dP_LimitadoSinUnidad.
                    Row_Temporal(6) = dP_LimitadoSinUnidad(Local_A_Evaluar.Resultados_Impulsion_Local.dP(0), Local_A_Evaluar.Plantilla_Impulsion_Local.Tipo_Difusion) 'dP

                    'LwA
                    If My.Settings.Print_Proyecto_Lp = False Then 'quiere decir LwA
                        ' The two settings choose one of four series: Lw in dB(A), Lw as NR, Lp in
                        ' dB(A) or Lp as NR. Only element 0 of the chosen series goes in the
                        ' summary.
                        If My.Settings.Print_Proyecto_NR = False Then
                            LwA_Temporal = Local_A_Evaluar.Resultados_Impulsion_Local.Lw_dBA_Total(0)
                        Else
                            LwA_Temporal = Local_A_Evaluar.Resultados_Impulsion_Local.Lw_NR(0)
                        End If
                    Else 'quiere decir Lp
                        If My.Settings.Print_Proyecto_NR = False Then
                            LwA_Temporal = Local_A_Evaluar.Resultados_Impulsion_Local.Lp_dBA_Total(0)
                        Else
                            LwA_Temporal = Local_A_Evaluar.Resultados_Impulsion_Local.Lp_NR(0)
                        End If
                    End If

                    ' The level becomes text clamped to the 20 to 60 window, so 65 is stored as
                    ' ">60" and 12 as "<20".
                    Row_Temporal(7) = LwA_LimitadoSinUnidad(LwA_Temporal) 'LwA o Lp_Total
                    ' ORDEN takes the running counter and is then advanced, so numbering stays
                    ' continuous across zones.
                    Row_Temporal(8) = contador_Orden
                    contador_Orden += 1

                End If

                ' Fills the same columns from the return-side fields: Q_Total_Retorno, the return
                ' diffuser count and reference, dP_Retorno(0) capped by the return diffusion type,
                ' and the return sound series.
                If Local_A_Evaluar.Retorno_Activo = True Then
                    'Creamos nueva fila
                    Tabla_Proyecto.Rows.Add()
                    Row_Temporal = Tabla_Proyecto.Rows(Tabla_Proyecto.Rows.Count - 1)

                    Row_Temporal(0) = Proyecto.Lista_Zonas(zona).Nombre_Zona
                    Row_Temporal(1) = Local_A_Evaluar.Nombre_Local
                    Row_Temporal(2) = Retorno_Texto(ValorIdioma) 'Imp o Ret
                    Row_Temporal(3) = Math.Round(Local_A_Evaluar.Q_Total_Retorno, 0)  'Q
                    Row_Temporal(4) = Local_A_Evaluar.Parametros_Retorno_Local.Numero_Difusores_Retorno  'N_Dif
                    Row_Temporal(5) = Local_A_Evaluar.ReferenciaCompletaRetorno  'Referencia
                    Row_Temporal(6) = dP_LimitadoSinUnidad(Local_A_Evaluar.Resultados_Retorno_Local.dP_Retorno(0), Local_A_Evaluar.Plantilla_Retorno_Local.Tipo_Difusion_Retorno) 'dP


                    ' Uses the same four-way choice as the supply row, but from the return series,
                    ' so both rows of a room always show the same kind of level.
                    If My.Settings.Print_Proyecto_Lp = False Then 'quiere decir LwA
                        If My.Settings.Print_Proyecto_NR = False Then
                            LwA_Temporal_Retorno = Local_A_Evaluar.Resultados_Retorno_Local.Lw_dBA_Total_Retorno(0)
                        Else
                            LwA_Temporal_Retorno = Local_A_Evaluar.Resultados_Retorno_Local.Lw_NR_Retorno(0)
                        End If
                    Else 'quiere decir Lp
                        If My.Settings.Print_Proyecto_NR = False Then
                            LwA_Temporal_Retorno = Local_A_Evaluar.Resultados_Retorno_Local.Lp_dBA_Retorno(0)
                        Else
                            LwA_Temporal_Retorno = Local_A_Evaluar.Resultados_Retorno_Local.Lp_NR_Retorno(0)
                        End If
                    End If
                    ' The return level is clamped to 20 to 60 in the same way as the supply row.
                    Row_Temporal(7) = LwA_LimitadoSinUnidad(LwA_Temporal_Retorno) 'LwA o Lp_Total


                    Row_Temporal(8) = contador_Orden
                    contador_Orden += 1
                End If

                'creamos los locales que no tengan ni imp ni ret activados
                If Local_A_Evaluar.Impulsion_Activa = False And Local_A_Evaluar.Retorno_Activo = False Then
                    'Creamos nueva fila
                    Tabla_Proyecto.Rows.Add()
                    ' Rows for rooms with neither supply nor return fill only zone, name and
                    ' ORDEN. Columns 2 to 7 stay DBNull and are inserted as empty text.
                    Row_Temporal = Tabla_Proyecto.Rows(Tabla_Proyecto.Rows.Count - 1)

                    Row_Temporal(0) = Proyecto.Lista_Zonas(zona).Nombre_Zona
                    Row_Temporal(1) = Local_A_Evaluar.Nombre_Local
                    Row_Temporal(8) = contador_Orden
                    contador_Orden += 1


                End If

                Local_A_Evaluar = Nothing
            Next
        Next


    End Sub


    Public Function dP_Limitado(ByVal dP As Single, ByVal Tipo_Difusion As String) As String

        ' Same capped text as dP_LimitadoSinUnidad, followed by the pascal unit.
        Return dP_LimitadoSinUnidad(dP, Tipo_Difusion) & " Pa"

    End Function

    ''' <summary>
    ''' Caps a pressure loss for display. The cap is 100 by default, 500 for "Toberas de largo
    ''' alcance (pared)" and 300 for "Persianas", matched as exact text. The test uses the unrounded
    ''' value: with the default cap, 99.6 gives "100" but 100.2 gives "&gt;100". With "Persianas",
    ''' 250 gives "250" and 350 gives "&gt;300".
    ''' </summary>
    Public Function dP_LimitadoSinUnidad(ByVal dP As Single, ByVal Tipo_Difusion As String) As String

        Dim dP_Limit As Integer = 100
        Select Case Tipo_Difusion
            Case "Toberas de largo alcance (pared)"
                dP_Limit = 500
            Case "Persianas"
                dP_Limit = 300
        End Select

        ' A value exactly at the cap is still shown as a number, and only values above it get the
        ' ">" form.
        If dP <= dP_Limit Then
            Return Math.Round(dP, 0).ToString
        Else
            Return ">" & dP_Limit
        End If

    End Function

    ''' <summary>
    ''' Adds " NR" when the Print_Proyecto_NR setting is on and " dB(A)" otherwise, so the unit
    ''' follows the same setting that chose the NR or dB(A) series.
    ''' </summary>
    Public Function LwA_Limitado(ByVal LwA As Single) As String
        Dim Unidad As String = " dB(A)"
        If My.Settings.Print_Proyecto_NR = True Then
            Unidad = " NR"
        End If

        Return LwA_LimitadoSinUnidad(LwA) & Unidad

    End Function

    ''' <summary>
    ''' Turns a sound level into text clamped to the inclusive 20 to 60 window. 45.5 rounds half to
    ''' even to "46", 60 gives "60", 61 gives "&gt;60", and 19.9 or -1 give "&lt;20". A NaN fails
    ''' both comparisons and also ends as "&lt;20".
    ''' </summary>
    Public Function LwA_LimitadoSinUnidad(ByVal LwA As Single) As String
        Dim LwA_Min As Integer = 20
        Dim LwA_Max As Integer

        LwA_Max = 60
        ' Unidad stays empty so the result carries no unit. LwA_Limitado adds it when a unit is
        ' wanted.
        Dim Unidad As String = ""

        If LwA <= LwA_Max And LwA >= LwA_Min Then
            Return Math.Round(LwA, 0) & Unidad
        ElseIf LwA > LwA_Max Then
            Return ">" & LwA_Max & Unidad
        Else
            Return "<" & LwA_Min & Unidad
        End If

    End Function

    ''' <summary>
    ''' Rebuilds Tabla_Especificacion and replaces the contents of the Access table Especificacion.
    ''' The open, delete, insert and close sequence is the same as in Actualizar_Tabla_Access.
    ''' </summary>
    Public Sub Actualizar_Tabla_Access_Especificacion()

        Rellenar_Tabla_Especificacion()

        'LLENAMOS TABLA EN ACCESS
        Dim QueryOleDB As String
        Dim accessCommand As OleDb.OleDbCommand

        'Vaciamos tabla
        QueryOleDB = "DELETE * FROM Especificacion"
        accessCommand = New OleDb.OleDbCommand(QueryOleDB, dBConnection)
        'abrimos la conexion
        dBConnection.Open()
        Try
        accessCommand.ExecuteNonQuery()

        Dim SQL As String
        Dim command As OleDb.OleDbCommand

        For Each row As DataRow In Tabla_Especificacion.Rows
            ' The four placeholders are matched by position to columns 0 to 3 of
            ' Tabla_Especificacion: count, reference, specification and photo path.
            SQL = "INSERT INTO Especificacion (Cantidad,Referencia,Especificacion,RutaFoto) VALUES (?,?,?,?)"
            command = New OleDb.OleDbCommand(SQL, dBConnection)
            ' The range must match the four columns created in Rellenar_Tabla_Especificacion.
            ' Every value is sent through ToString.
            For col = 0 To 3
                command.Parameters.AddWithValue("?", row(col).ToString)
            Next
            command.ExecuteNonQuery()
        Next

        'CERRAMOS LA CONEXION
        Finally
        dBConnection.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Builds one specification row per active supply and per active return of each room, in
    ''' project order. Unlike the summary table, a room with neither active adds no row, and there
    ''' is no ordering column.
    ''' </summary>
    Public Sub Rellenar_Tabla_Especificacion()

        Tabla_Especificacion = New Data.DataTable
        ' The New on the line above already starts the table empty, so rows from an earlier call
        ' cannot carry over.
        Tabla_Especificacion.Clear() 'Importante vaciar los nuevos datos por si se hace samplify y otra vez complex, para que no se dupliquen datos

        'Crear columnas
        For i = 0 To 3 Step 1
            Tabla_Especificacion.Columns.Add()
            ' Headers come from Nombre_Columnas_Especificacion for the current language, one per
            ' column index 0 to 3.
            Tabla_Especificacion.Columns(i).ColumnName = Nombre_Columnas_Especificacion(ValorIdioma, i)
        Next

        'Rellenar columnas
        For Each Zona As Estructura_Zona In Proyecto.Lista_Zonas
            For Each Local As Estructura_Local In Zona.Listado_Locales
                Dim Local_A_Evaluar = Local
                Dim Row_Temporal As DataRow
                If Local_A_Evaluar.Impulsion_Activa = True Then
                    'Creamos nueva fila
                    Tabla_Especificacion.Rows.Add()
                    Row_Temporal = Tabla_Especificacion.Rows(Tabla_Especificacion.Rows.Count - 1)
                    Row_Temporal(0) = Local.Parametros_Impulsion_Local.N_Difusores_Impulsion 'N
                    Row_Temporal(1) = Local_A_Evaluar.ReferenciaCompletaImpulsion 'Referencia
                    Row_Temporal(2) = Local_A_Evaluar.EspecificacionImpulsion
                    ' The photo path is "File:" followed by Ruta_Data and the first photo entry of
                    ' the supply template, joined with no separator added between them.
                    Row_Temporal(3) = "File:" & Ruta_Data & Local_A_Evaluar.Plantilla_Impulsion_Local.Ruta_Foto(0) 'Ruta_Foto
                End If
                If Local_A_Evaluar.Retorno_Activo = True Then
                    'Creamos nueva fila
                    Tabla_Especificacion.Rows.Add()
                    Row_Temporal = Tabla_Especificacion.Rows(Tabla_Especificacion.Rows.Count - 1)
                    Row_Temporal(0) = Local.Parametros_Retorno_Local.Numero_Difusores_Retorno 'N
                    Row_Temporal(1) = Local_A_Evaluar.ReferenciaCompletaRetorno 'Referencia
                    Row_Temporal(2) = Local_A_Evaluar.EspecificacionRetorno 'Especificacion
                    ' The return row takes its image from the first entry of the return template's
                    ' photo list, built the same way.
                    Row_Temporal(3) = "File:" & Ruta_Data & Local_A_Evaluar.Plantilla_Retorno_Local.Ruta_Foto_Retorno(0) 'Ruta_Foto
                End If
                Local_A_Evaluar = Nothing
            Next
        Next

    End Sub


    ''' <summary>
    ''' Replaces the Access table Tabla_Resultados_Acusticos with the rows of the table the caller
    ''' passes. That table must have at least five columns, whose first five are taken in order as
    ''' Valor, 100, 50, 25 and Unidad.
    ''' </summary>
    Public Sub Actualizar_Tabla_Resultados_Acusticos(ByVal Tabla_Resultados As DataTable)

        'LLENAMOS TABLA EN ACCESS

        Dim QueryOleDB As String
        Dim accessCommand As OleDb.OleDbCommand

        'Vaciamos tabla
        QueryOleDB = "DELETE * FROM Tabla_Resultados_Acusticos"
        accessCommand = New OleDb.OleDbCommand(QueryOleDB, dBConnection)
        'abrimos la conexion
        dBConnection.Open()
        Try
        accessCommand.ExecuteNonQuery()

        Dim SQL As String
        Dim command As OleDb.OleDbCommand

        For Each row As DataRow In Tabla_Resultados.Rows
            ' The numeric column names need brackets to be read as identifiers. The values bind by
            ' position in the order added below.
            SQL = "INSERT INTO Tabla_Resultados_Acusticos (Valor,[100],[50],[25],Unidad) VALUES (?,?,?,?,?)"
            command = New OleDb.OleDbCommand(SQL, dBConnection)
            ' Only columns 0 to 4 are read, so extra columns in the passed table are ignored.
            ' Every value is sent as text.
            For col = 0 To 4
                command.Parameters.AddWithValue("?", row(col).ToString)
            Next
            command.ExecuteNonQuery()
        Next

        'CERRAMOS LA CONEXION
        Finally
        dBConnection.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Builds an INSERT into Tabla_Resultados for one room, in either its supply view (Impulsion
    ''' True) or its return view. The fields of the other view are written as zeros or blanks. The
    ''' command is bound to dBConnection but not executed, so the caller must open the connection
    ''' and run it. Parameters are positional: six leading values followed by the Textos array.
    ''' </summary>
    Public Function Imprimir_Local(ByVal Zona_A_Imprimir As Estructura_Zona, ByVal Local_A_Imprimir As Estructura_Local, ByVal Impulsion As Boolean) As OleDb.OleDbCommand

        Dim cadena_SQL As String

        Dim indice_Zona As Integer = 0
        Dim indice_Local As Integer = 0

        Dim Impulsion_Int As Boolean = False
        Dim Retorno_Int As Boolean = False
        Dim ComP_Act_Int As Boolean = False
        Dim ComP_R_Act_Int As Boolean = False
        Dim N_Dif_Int As Integer = 0
        Dim Profundidad_Local_Int As Single = 0.0

        Dim A1_Int As Single = 0.0
        Dim A2_Int As Single = 0.0
        Dim B1_Int As Single = 0.0
        Dim B2_Int As Single = 0.0

        Dim Ruta_Geo_Int As String = ""
        Dim Ruta_Foto_Int As String = ""
        Dim Ruta_Plano_Int As String = ""

        Dim Referencia_Int As String = ""
        Dim Especificacion_Int As String = ""
        Dim Q_Dif_Int As Single = 0.0
        Dim Ak_Int As Single = 0.0
        Dim Vk_Int As Single = 0.0
        Dim Vel_Max_Int As Single = 0.0
        Dim Vel_Res_Int As Single = 0.0
        Dim Delta_Tx_Int As Single = 0.0
        Dim dP0_Int As String = ""
        Dim dP1_Int As String = ""
        Dim dP2_Int As String = ""

        Dim Lw0_Int As String = ""
        Dim Lw1_Int As String = ""
        Dim Lw2_Int As String = ""

        Dim Lp0_Int As String = ""
        Dim Lp1_Int As String = ""
        Dim Lp2_Int As String = ""

        Dim Lw63_Int As String = ""
        Dim Lw125_Int As String = ""
        Dim Lw250_Int As String = ""
        Dim Lw500_Int As String = ""
        Dim Lw1k_Int As String = ""
        Dim Lw2k_Int As String = ""
        Dim Lw4k_Int As String = ""
        Dim Lw8k_Int As String = ""

        Dim NRMIN_Int As String = "0"
        Dim factor_Int As Single = 0.0
        Dim alfa_Int As Single = 0.0
        Dim Temporal_Nombre As String = ""
        Dim Temporal_Iso1 As String = ""
        Dim Temporal_Iso2 As String = ""
        Dim Temporal_Iso3 As String = ""

        Dim Ruta_Vena_Planta_int As String = ""
        Dim Ruta_Vena_Seccion_int As String = ""
        Dim Ruta_Vena_Planta_Extended_int As String = ""
        Dim Ruta_Vena_Seccion_Extended_int As String = ""
        Dim Ruta_Espectro_Report_Extended_int As String = ""
        Dim Parametro_Sonido_Text_int As String = ""

        Dim Q_R_int As String = ""
        Dim Altura_R_int As String = ""
        Dim N_Dif_Retorno_Int As String = ""
        Dim Ruta_Foto_Retorno_Int As String = ""
        Dim Referencia_Retorno_Imp_int As String = ""
        Dim Especificacion_Retorno_Imp_int As String = ""

        Dim Q_Dif_Retorno_Int As String = ""
        Dim Ak_Retorno_Int As String = ""
        Dim Vk_Retorno_Int As String = ""
        Dim dP0_Retorno_Int As String = ""
        Dim dP1_Retorno_Int As String = ""
        Dim dP2_Retorno_Int As String = ""
        Dim Lw0_Retorno_Int As String = ""
        Dim Lw1_Retorno_Int As String = ""
        Dim Lw2_Retorno_Int As String = ""
        Dim Lp0_Retorno_Int As String = ""
        Dim Lp1_Retorno_Int As String = ""
        Dim Lp2_Retorno_Int As String = ""

        ' IndexOf yields -1 when the zone or room is not in the project lists, and the indexed
        ' lookups below then fail.
        indice_Zona = Proyecto.Lista_Zonas.IndexOf(Zona_A_Imprimir)
        indice_Local = Zona_A_Imprimir.Listado_Locales.IndexOf(Local_A_Imprimir)

        Impulsion_Int = Impulsion
        Zona_A_Imprimir = Proyecto.Lista_Zonas(indice_Zona)
        ' From here on, every read goes through Proyecto.Lista_Zonas with the two indices.
        Local_A_Imprimir = Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local)

        'RELLENAMOS LOS VALORES ADECUADAMENTE SEGUN SI ES IMPULSION O RETORNO
        If Impulsion_Int = True Then

            Retorno_Int = False
            ' The supply regulation flag is true when either the selected damper or the selected
            ' plenum has Regulacion set.
            ComP_Act_Int = Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Parametros_Impulsion_Local.Compuerta_Seleccionada.Regulacion Or Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Parametros_Impulsion_Local.Plenum_Seleccionado.Regulacion
            ComP_R_Act_Int = False
            N_Dif_Int = Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Parametros_Impulsion_Local.N_Difusores_Impulsion
            ' Despite its name, this variable holds the diffuser height H_Dif rounded to one
            ' decimal, and it is written to the Altura_Dif column.
            Profundidad_Local_Int = Math.Round(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Parametros_Impulsion_Local.H_Dif, 1)
            A1_Int = Math.Round(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Parametros_Impulsion_Local.A_LineaY, 1)
            A2_Int = Math.Round(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Parametros_Impulsion_Local.A_ColumnaX, 1)
            B1_Int = Math.Round(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Parametros_Impulsion_Local.B_LineaY, 1)
            B2_Int = Math.Round(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Parametros_Impulsion_Local.B_ColumnaX, 1)
            Ruta_Geo_Int = "File:" & Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Ruta_Geometria_Report
            Ruta_Foto_Int = "File:" & Ruta_Data & Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Plantilla_Impulsion_Local.Ruta_Foto(0)
            Ruta_Plano_Int = "File:" & Ruta_Data & Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Plantilla_Impulsion_Local.Ruta_Plano(0)
            Referencia_Int = Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).ReferenciaCompletaImpulsion
            Especificacion_Int = Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).EspecificacionImpulsion
            ' Rounding differs per field: flow per diffuser to whole units, Ak to three decimals,
            ' Vk and Delta_Tx to one, and the two velocities to two.
            Q_Dif_Int = Math.Round(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.QporDif, 0)
            Ak_Int = Math.Round(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Ak, 3)
            Vk_Int = Math.Round(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Vk, 1)
            Vel_Max_Int = Math.Round(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Vel_max, 2)
            Vel_Res_Int = Math.Round(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Vel_res, 2)
            Delta_Tx_Int = Math.Round(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Delta_Tx, 1)
            ' Writes the three pressure values at indices 0 to 2, each capped by the same supply
            ' diffusion type.
            dP0_Int = dP_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.dP(0), Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Plantilla_Impulsion_Local.Tipo_Difusion)
            dP1_Int = dP_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.dP(1), Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Plantilla_Impulsion_Local.Tipo_Difusion)
            dP2_Int = dP_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.dP(2), Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Plantilla_Impulsion_Local.Tipo_Difusion)

            ' In this view both Lw and Lp are written. Only the NR setting chooses the series, and
            ' the Lp setting used by the summary table plays no part.
            If My.Settings.Print_Proyecto_NR = True Then
                Lw0_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Lw_NR(0))
                Lw1_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Lw_NR(1))
                Lw2_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Lw_NR(2))
                Lp0_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Lp_NR(0))
                Lp1_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Lp_NR(1))
                Lp2_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Lp_NR(2))

            Else
                Lw0_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Lw_dBA_Total(0))
                Lw1_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Lw_dBA_Total(1))
                Lw2_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Lw_dBA_Total(2))
                Lp0_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Lp_dBA_Total(0))
                Lp1_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Lp_dBA_Total(1))
                Lp2_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Lp_dBA_Total(2))

            End If

            ' The eight octave bands come from the first column of Lw_dB, rows 0 to 7. They pass
            ' through the same 20 to 60 clamp, so a band at 75 is stored as ">60".
            Lw63_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Lw_dB(0, 0))
            Lw125_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Lw_dB(1, 0))
            Lw250_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Lw_dB(2, 0))
            Lw500_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Lw_dB(3, 0))
            Lw1k_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Lw_dB(4, 0))
            Lw2k_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Lw_dB(5, 0))
            Lw4k_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Lw_dB(6, 0))
            Lw8k_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Lw_dB(7, 0))
            NRMIN_Int = Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.NRMIN
            factor_Int = Math.Round(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Impulsion_Local.Factor_Impulsion, 1)
            alfa_Int = Math.Round(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Alfa_Acustica, 1)

            ' Both arrays are indexed by ValorIdioma, so it must be 0 to 3. The texts are in
            ' Spanish, French, English and Dutch, in that order.
            Dim Tipo_Parametro(3) As String
            Dim Tipo_Impulsion(3) As String
            Tipo_Impulsion(0) = "Gráfico de"
            Tipo_Impulsion(1) = "Courbe de"
            Tipo_Impulsion(2) = "Grafic of"
            Tipo_Impulsion(3) = "Grafiek van"

            With Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local)
                ' The three iso values are the selected base value, twice it and three times it.
                ' For example, IsoVelocidad 0.25 gives 0.25, 0.5 and 0.75 m/s, written with the
                ' current culture's decimal separator. Any other selection leaves the Iso texts
                ' empty and Tipo_Parametro as Nothing.
                Select Case .IsoSeleccionado
                    Case Is = 0 'Ha seleccionado Velocidad
                        Temporal_Iso1 = Math.Round(.IsoVelocidad, 2) & " m/s"
                        Temporal_Iso2 = Math.Round(2 * .IsoVelocidad, 2) & " m/s"
                        Temporal_Iso3 = Math.Round(3 * .IsoVelocidad, 2) & " m/s"
                        Tipo_Parametro(0) = "velocidad"
                        Tipo_Parametro(1) = "vitesse"
                        Tipo_Parametro(2) = "velocity"
                        Tipo_Parametro(3) = "luchtsnelheid"
                    Case Is = 1 'Ha seleccionado Temperatura
                        Temporal_Iso1 = Math.Round(.IsoTemperatura, 2) & " º"
                        Temporal_Iso2 = Math.Round(2 * .IsoTemperatura, 2) & " º"
                        Temporal_Iso3 = Math.Round(3 * .IsoTemperatura, 2) & " º"
                        Tipo_Parametro(0) = "temperatura"
                        Tipo_Parametro(1) = "température"
                        Tipo_Parametro(2) = "temperature"
                        Tipo_Parametro(3) = "temperatuur"
                    Case Is = 2 'Ha seleccionado Induccion
                        ' Induction values get no unit.
                        Temporal_Iso1 = Math.Round(.IsoInduccion, 2)
                        Temporal_Iso2 = Math.Round(2 * .IsoInduccion, 2)
                        Temporal_Iso3 = Math.Round(3 * .IsoInduccion, 2)
                        Tipo_Parametro(0) = "inducción"
                        Tipo_Parametro(1) = "induction"
                        Tipo_Parametro(2) = "induction"
                        Tipo_Parametro(3) = "inductie"

                End Select
                ' If no case matched, the concatenation treats the Nothing entry as empty, and the
                ' title is just the localized "chart of" prefix plus a space.
                Temporal_Nombre = Tipo_Impulsion(ValorIdioma) & " " & Tipo_Parametro(ValorIdioma)
            End With

            Ruta_Vena_Planta_int = "File:" & Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Ruta_VenaY_Report
            Ruta_Vena_Seccion_int = "File:" & Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Ruta_VenaZ_Report
            Ruta_Vena_Planta_Extended_int = "File:" & Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Ruta_VenaY_Report_Extended
            Ruta_Vena_Seccion_Extended_int = "File:" & Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Ruta_VenaZ_Report_Extended
            Ruta_Espectro_Report_Extended_int = "File:" & Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Ruta_Espectro_Report_Extended
            ' Builds the text describing the supply adjustment. It is empty when the diffusion
            ' type adds nothing.
            Parametro_Sonido_Text_int = Actualizar_Texto_Ajuste(Local_A_Imprimir)

            'Caso ultimo, si ponemos solo impulsion no hay valores retorno que usar
            Q_R_int = ""
            ' In the supply view every return field is blank, so the report shows no return data
            ' for this record.
            Altura_R_int = ""
            N_Dif_Retorno_Int = ""
            Ruta_Foto_Retorno_Int = ""
            Referencia_Retorno_Imp_int = ""
            Especificacion_Retorno_Imp_int = ""

            Q_Dif_Retorno_Int = ""
            Ak_Retorno_Int = ""
            Vk_Retorno_Int = ""
            dP0_Retorno_Int = ""
            dP1_Retorno_Int = ""
            dP2_Retorno_Int = ""
            Lw0_Retorno_Int = ""
            Lw1_Retorno_Int = ""
            Lw2_Retorno_Int = ""
            Lp0_Retorno_Int = ""
            Lp1_Retorno_Int = ""
            Lp2_Retorno_Int = ""

        Else
            'Pasamos los valores del Retorno
            Impulsion_Int = False
            Retorno_Int = True
            ComP_Act_Int = True
            ComP_R_Act_Int = Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Parametros_Retorno_Local.Compuerta_Seleccionada.Regulacion Or Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Parametros_Retorno_Local.Plenum_Seleccionado.Regulacion
            ' In the return view, supply fields are reset. String fields given 0 become "0", while
            ' paths, references and titles become empty.
            N_Dif_Int = 0
            A1_Int = 0
            A2_Int = 0
            B1_Int = 0
            B2_Int = 0
            Ruta_Geo_Int = ""
            Ruta_Foto_Int = ""
            Ruta_Plano_Int = ""
            Referencia_Int = ""
            Especificacion_Int = ""
            Q_Dif_Int = 0
            Ak_Int = 0
            Vk_Int = 0
            Vel_Max_Int = 0
            Vel_Res_Int = 0
            Delta_Tx_Int = 0
            dP0_Int = 0
            dP1_Int = 0
            dP2_Int = 0
            Lw0_Int = 0
            Lw1_Int = 0
            Lw2_Int = 0
            Lp0_Int = 0
            Lp1_Int = 0
            Lp2_Int = 0
            Lw63_Int = 0
            Lw125_Int = 0
            Lw250_Int = 0
            Lw500_Int = 0
            Lw1k_Int = 0
            Lw2k_Int = 0
            Lw4k_Int = 0
            Lw8k_Int = 0
            NRMIN_Int = 0
            factor_Int = 0
            ' Acoustic absorption is the only room-level value read in both views.
            alfa_Int = Math.Round(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Alfa_Acustica, 1)
            Temporal_Nombre = ""
            Ruta_Vena_Planta_int = ""
            Ruta_Vena_Seccion_int = ""
            Ruta_Vena_Planta_Extended_int = ""
            Ruta_Vena_Seccion_Extended_int = ""
            Temporal_Iso1 = ""
            Temporal_Iso2 = ""
            Temporal_Iso3 = ""
            Ruta_Espectro_Report_Extended_int = ""
            Parametro_Sonido_Text_int = ""

            ' Number-to-string assignments here follow the current culture, for example for the
            ' rounded return height.
            Q_R_int = Math.Round(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Q_Total_Retorno, 0)
            N_Dif_Retorno_Int = Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Parametros_Retorno_Local.Numero_Difusores_Retorno
            Altura_R_int = Math.Round(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Parametros_Retorno_Local.Altura_Retorno, 1)
            Ruta_Foto_Retorno_Int = "File:" & Ruta_Data & Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Plantilla_Retorno_Local.Ruta_Foto_Retorno(0)
            Referencia_Retorno_Imp_int = Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).ReferenciaCompletaRetorno
            Especificacion_Retorno_Imp_int = Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).EspecificacionRetorno

            Q_Dif_Retorno_Int = Math.Round(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Retorno_Local.QporDif_Retorno, 0)
            Ak_Retorno_Int = Math.Round(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Retorno_Local.Ak_Retorno, 3)
            Vk_Retorno_Int = Math.Round(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Retorno_Local.Vk_Retorno, 1)
            dP0_Retorno_Int = dP_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Retorno_Local.dP_Retorno(0), Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Plantilla_Retorno_Local.Tipo_Difusion_Retorno)
            dP1_Retorno_Int = dP_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Retorno_Local.dP_Retorno(1), Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Plantilla_Retorno_Local.Tipo_Difusion_Retorno)
            dP2_Retorno_Int = dP_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Retorno_Local.dP_Retorno(2), Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Plantilla_Retorno_Local.Tipo_Difusion_Retorno)

            ' A first return dB(A) total of -1 marks results that cannot be shown, and all six
            ' return levels become "-". Only this element is tested, even when the NR series is
            ' the one to be printed.
            If Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Retorno_Local.Lw_dBA_Total_Retorno(0) = -1 Then 'Quiere decir que hay valores "-"
                Lw0_Retorno_Int = "-"
                Lw1_Retorno_Int = "-"
                Lw2_Retorno_Int = "-"
                Lp0_Retorno_Int = "-"
                Lp1_Retorno_Int = "-"
                Lp2_Retorno_Int = "-"

            Else 'no hay valores "error", entonces mostramos los valores

                ' Without the marker, the same NR or dB(A) choice as the supply view is applied to
                ' the return series.
                If My.Settings.Print_Proyecto_NR = True Then
                    Lw0_Retorno_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Retorno_Local.Lw_NR_Retorno(0))
                    Lw1_Retorno_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Retorno_Local.Lw_NR_Retorno(1))
                    Lw2_Retorno_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Retorno_Local.Lw_NR_Retorno(2))
                    Lp0_Retorno_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Retorno_Local.Lp_NR_Retorno(0))
                    Lp1_Retorno_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Retorno_Local.Lp_NR_Retorno(1))
                    Lp2_Retorno_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Retorno_Local.Lp_NR_Retorno(2))

                Else
                    Lw0_Retorno_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Retorno_Local.Lw_dBA_Total_Retorno(0))
                    Lw1_Retorno_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Retorno_Local.Lw_dBA_Total_Retorno(1))
                    Lw2_Retorno_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Retorno_Local.Lw_dBA_Total_Retorno(2))
                    Lp0_Retorno_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Retorno_Local.Lp_dBA_Retorno(0))
                    Lp1_Retorno_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Retorno_Local.Lp_dBA_Retorno(1))
                    Lp2_Retorno_Int = LwA_LimitadoSinUnidad(Proyecto.Lista_Zonas(indice_Zona).Listado_Locales(indice_Local).Resultados_Retorno_Local.Lp_dBA_Retorno(2))

                End If

            End If


        End If


        'CONSTRUIMOS LA CADENA QUE SE USARA PARA LA QUERY 
        ' The values go in as parameters, so a quote in any text is stored as it is. The texts keep
        ' the form that "&" gave them, and the four flags stay Boolean.
        Dim Textos() As String = {Math.Round(Local_A_Imprimir.Q_Total, 0), Math.Round(Local_A_Imprimir.Renovaciones_Hora, 1), Local_A_Imprimir.Delta_T, Math.Round(Local_A_Imprimir.PotenciaKW * 1000, 1), Local_A_Imprimir.PotenciaWM2, N_Dif_Int, Local_A_Imprimir.Profundidad_Local, Local_A_Imprimir.Anchura_Local, Local_A_Imprimir.Altura_Local, Profundidad_Local_Int, A1_Int, A2_Int, B1_Int, B2_Int, Ruta_Geo_Int, Ruta_Foto_Int, Ruta_Plano_Int, Referencia_Int, Especificacion_Int, Q_Dif_Int, Ak_Int, Vk_Int, Vel_Max_Int, Vel_Res_Int, Delta_Tx_Int, dP0_Int, dP1_Int, dP2_Int, Lw0_Int, Lw1_Int, Lw2_Int, Lp0_Int, Lp1_Int, Lp2_Int, Lw63_Int, Lw125_Int, Lw250_Int, Lw500_Int, Lw1k_Int, Lw2k_Int, Lw4k_Int, Lw8k_Int, NRMIN_Int, factor_Int, alfa_Int, Temporal_Nombre, Ruta_Vena_Planta_int, Ruta_Vena_Seccion_int, Ruta_Vena_Planta_Extended_int, Ruta_Vena_Seccion_Extended_int, Temporal_Iso1, Temporal_Iso2, Temporal_Iso3, Ruta_Espectro_Report_Extended_int, Parametro_Sonido_Text_int, Q_R_int, N_Dif_Retorno_Int, Altura_R_int, Ruta_Foto_Retorno_Int, Referencia_Retorno_Imp_int, Especificacion_Retorno_Imp_int, Q_Dif_Retorno_Int, Ak_Retorno_Int, Vk_Retorno_Int, dP0_Retorno_Int, dP1_Retorno_Int, dP2_Retorno_Int, Lw0_Retorno_Int, Lw1_Retorno_Int, Lw2_Retorno_Int, Lp0_Retorno_Int, Lp1_Retorno_Int, Lp2_Retorno_Int}
        ' The six literal placeholders match the six leading parameters, and the rest are
        ' generated from Textos.Length. The column names from Q onward must follow the order of
        ' Textos exactly: adding a value means adding its column at the same position.
        cadena_SQL = "INSERT INTO Tabla_Resultados (Zona,Nombre_Local,Imprimir_Impulsion,Imprimir_Retorno,Compuerta_Activada,Compuerta_R_Activada,Q,Renovaciones,Delta_T,Potencia,Potencia_m2,N_Dif,Profundidad,Ancho,Altura,Altura_Dif,A1,A2,B1,B2,Ruta_Geometria,Ruta_Foto,Ruta_Plano,Referencia,Especificacion,Q_Dif,Ak,Vk,Vmax,Vres,Delta_T_Max,dP0,dP1,dP2,Lw0,Lw1,Lw2,Lp0,Lp1,Lp2,Lw63,Lw125,Lw250,Lw500,Lw1K,Lw2K,Lw4K,Lw8K,NRMIN,Fact_Induccion,Abs_Acustica,Titulo_Curvas,Ruta_Vena_Planta,Ruta_Vena_Seccion,Ruta_Vena_Planta_Extended,Ruta_Vena_Seccion_Extended,Valor_Iso1,Valor_Iso2,Valor_Iso3,Ruta_Espectro,ParametroCalculo,Q_R,N_Dif_R,Altura_Dif_R,Ruta_Foto_R,Referencia_R,Especificacion_R,Q_Dif_R,Ak_R,Vk_R,dP0_R,dP1_R,dP2_R,Lw0_R,Lw1_R,Lw2_R,Lp0_R,Lp1_R,Lp2_R) VALUES (?,?,?,?,?,?," & String.Join(",", Enumerable.Repeat("?", Textos.Length)) & ")"
        Dim Comando As New OleDb.OleDbCommand(cadena_SQL, dBConnection)
        ' The six leading values keep their own types, so the four flags go in as Boolean. The
        ' Textos strings follow them through Concat in array order, matching the placeholders one
        ' by one.
        For Each Valor As Object In New Object() {Zona_A_Imprimir.Nombre_Zona, Local_A_Imprimir.Nombre_Local, Impulsion_Int, Retorno_Int, ComP_Act_Int, ComP_R_Act_Int}.Concat(Textos)
            Comando.Parameters.AddWithValue("?", Valor)
        Next


        ' The command is returned unexecuted. Running it, and opening or closing dBConnection, is
        ' up to the caller.
        Return Comando


    End Function


    ''' <summary>
    ''' Builds the localized text describing how the supply diffusers are set, chosen by the supply
    ''' template's diffusion type. A non-empty result gets the Parametros_de_calculo prefix. Types
    ''' not listed, and ceiling diffusers with a configuration other than 1 to 3, give an empty
    ''' string.
    ''' </summary>
    Private Function Actualizar_Texto_Ajuste(ByVal Local_A_Imprimir As Estructura_Local) As String

        With Local_A_Imprimir.Parametros_Impulsion_Local

            Dim Ajuste As String = ""

            Select Case Local_A_Imprimir.Plantilla_Impulsion_Local.Tipo_Difusion

                Case "Toberas de largo alcance (pared)"
                    ' For long-throw nozzles the horizontal orientation is always written, even
                    ' when it is 0.
                    Ajuste = Texto_Orientacion_Tobera(Module_Calculo.ValorIdioma) & .Orientacion_Horizontal & "º"
                    ' The installation angle is added only when it is non-zero. It ends with "º)".
                    If Not .Angulo_instalacion = 0 Then
                        Ajuste = Ajuste & " " & Texto_Orientacion_General(Module_Calculo.ValorIdioma) & .Angulo_instalacion & "º)"
                    End If

                    If Local_A_Imprimir.Resultados_Impulsion_Local.Efecto_Coanda = True Then
                        Ajuste = Ajuste & ", " & Texto_Efecto_Coanda(Module_Calculo.ValorIdioma)
                    End If

                Case "Rejillas (pared)", "Rejillas (consola)"
                    ' The horizontal orientation is written only when it is non-zero and either
                    ' deflection of the template is configured as "H".
                    Dim config_Horizontal As Boolean = Local_A_Imprimir.Plantilla_Impulsion_Local.Config_Primera_Deflexion = "H" Or Local_A_Imprimir.Plantilla_Impulsion_Local.Config_Segunda_Deflexion = "H"
                    If Not .Orientacion_Horizontal = 0 And config_Horizontal = True Then
                        Ajuste = Texto_Orientacion_Horizontal(Module_Calculo.ValorIdioma) & .Orientacion_Horizontal & "º "
                    End If
                    ' The vertical orientation follows the same rule with "V". A comma separates
                    ' it from a horizontal part when one is already present.
                    Dim config_Vertical As Boolean = Local_A_Imprimir.Plantilla_Impulsion_Local.Config_Primera_Deflexion = "V" Or Local_A_Imprimir.Plantilla_Impulsion_Local.Config_Segunda_Deflexion = "V"
                    If Not .Orientacion_Vertical = 0 And config_Vertical = True Then
                        If Ajuste = "" Then
                            Ajuste = Texto_Orientacion_Vertical(Module_Calculo.ValorIdioma) & .Orientacion_Vertical & "º"
                        Else
                            Ajuste = Ajuste & ", " & Texto_Orientacion_Vertical(Module_Calculo.ValorIdioma) & .Orientacion_Vertical & "º"
                        End If
                    End If
                    ' Adds the installation angle when it is non-zero, as for the nozzles, after
                    ' any orientation text.
                    If Not Local_A_Imprimir.Parametros_Impulsion_Local.Angulo_instalacion = 0 Then
                        Ajuste = Ajuste & " " & Texto_Orientacion_General(Module_Calculo.ValorIdioma) & Local_A_Imprimir.Parametros_Impulsion_Local.Angulo_instalacion & "º)"
                    End If
                    ' The Coanda note is joined with a comma, or stands alone if nothing came
                    ' before it.
                    If Local_A_Imprimir.Resultados_Impulsion_Local.Efecto_Coanda = True Then
                        If Ajuste = "" Then
                            Ajuste = Texto_Efecto_Coanda(Module_Calculo.ValorIdioma)
                        Else
                            Ajuste = Ajuste & ", " & Texto_Efecto_Coanda(Module_Calculo.ValorIdioma)
                        End If
                    End If

                Case "Difusores (techo)"
                    ' Configuration 1, 2 or 3 selects the horizontal, intermediate or vertical
                    ' discharge text.
                    Select Case .Configuracion
                        Case 1
                            Ajuste = Texto_Impulsion_Horizontal(Module_Calculo.ValorIdioma)
                        Case 2
                            Ajuste = Texto_Impulsion_Intermedia(Module_Calculo.ValorIdioma)
                        Case 3
                            Ajuste = Texto_Impulsion_Vertical(Module_Calculo.ValorIdioma)
                    End Select

                Case "Difusores lineales (techo)"
                    Select Case .Configuracion
                        Case 1
                            Ajuste = Texto_Impulsion_Horizontal(Module_Calculo.ValorIdioma)
                        Case 2
                            Ajuste = Texto_Impulsion_Intermedia(Module_Calculo.ValorIdioma)
                        Case 3
                            Ajuste = Texto_Impulsion_Vertical(Module_Calculo.ValorIdioma)
                    End Select

                    'almacenamos si alguno de los difusores en la impulsion ha sido asignado con turbulencia
                    Dim Hay_Flujo_Turbulento As Boolean = False
                    ' The rooms' diffusers are checked only when the template allows turbulent
                    ' flow. Any one diffuser with the flag on is enough to add the note.
                    If Local_A_Imprimir.Plantilla_Impulsion_Local.Flujo_Turbulento = True Then
                        For Each Diff As Estructure_Difusor In Local_A_Imprimir.Difusores
                            If Diff.Flujo_TurbulentoActivado = True Then
                                Hay_Flujo_Turbulento = True
                            End If
                        Next
                    End If
                    If Hay_Flujo_Turbulento = True Then
                        ' The turbulence note follows the configuration text after " / ", even
                        ' when that text is empty.
                        Ajuste = Ajuste & " / " & Texto_Ajuste_Turbulento(Module_Calculo.ValorIdioma)
                    End If

            End Select


            ' For example, a ceiling diffuser with configuration 2 returns Parametros_de_calculo
            ' followed by Texto_Impulsion_Intermedia, while an empty result stays empty with no
            ' prefix.
            If Not Ajuste = "" Then
                Ajuste = Parametros_de_calculo(Module_Calculo.ValorIdioma) & Ajuste
            End If

            Return Ajuste

        End With


    End Function
End Module
