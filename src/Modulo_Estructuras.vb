''' <summary>
''' Holds the program's shared state for the open project and the room being edited, plus the
''' serializable classes a project is built from: zones, rooms, diffusers, supply and return
''' catalogue templates, the user's choices and the computed results. Each template constructor
''' reads one catalogue row by Id through dBConnection, with the thread's number separators set to
''' comma decimal and dot grouping for the whole read. It converts the cells by column position and
''' then calls Colectar_Accesorios_Y_Opciones to load the compuertas, plenums, filters and
''' accessories that row names. Zone and room constructors take their ids from counters in the
''' global Proyecto, so Proyecto must be assigned before any zone or room is built. Their copy
''' constructors rename the copy with Asignar_Nombre until no room or zone in Proyecto.Lista_Zonas
''' uses the name. The parameter and result classes have copy constructors that give a duplicated
''' room its own objects for the values the user edits.
''' </summary>
Module Modulo_Estructuras

    ''' <summary>
    ''' The open project. The Estructura_Zona and Estructura_Local constructors read and increment
    ''' its two counters and search its Lista_Zonas for name clashes, so it must be set before
    ''' either kind of object is created, copies included.
    ''' </summary>
    Public Proyecto As Estructura_Proyecto
    ''' <summary>
    ''' The room being edited. DifusorColFil searches its Difusores list, so this must hold a room,
    ''' not Nothing, before that function is called.
    ''' </summary>
    Public Local_En_Curso As Estructura_Local

    ''' <summary>
    ''' Module-level supply template, parameters and results, of the same types that each
    ''' Estructura_Local also keeps in its own Plantilla_Impulsion_Local, Parametros_Impulsion_Local
    ''' and Resultados_Impulsion_Local fields.
    ''' </summary>
    Public Plantilla_Impulsion As Estructura_Plantilla_Impulsion
    Public Parametros_Impulsion As Estructura_Parametros_Impulsion
    Public Resultados_Impulsion As Estructura_Resultados_Impulsion

    ''' <summary>
    ''' Module-level return template, parameters and results, of the same types as the per-room
    ''' return fields of Estructura_Local.
    ''' </summary>
    Public Plantilla_Retorno As Estructura_Plantilla_Retorno
    Public Parametros_Retorno As Estructura_Parametros_Retorno
    Public Resultados_Retorno As Estructura_Resultados_Retorno

    ''' <summary>
    ''' A 2 by 2 by 2 array of VenaDif, each dimension indexed 0 to 1. Its elements are Nothing
    ''' until they are assigned.
    ''' </summary>
    Public Vena(1, 1, 1) As VenaDif

    ''' <summary>
    ''' Builds the next candidate name for a copy. A name ending in "(n)" with a whole number gets
    ''' n+1, and any other name gets " (1)" appended: "Sala (3)" gives "Sala (4)" and "Sala" gives
    ''' "Sala (1)". If the text between the brackets is not a whole number, as in "Sala (b)", the
    ''' conversion fails and "_Copy" is appended, giving "Sala (b)_Copy". The zone and room copy
    ''' constructors call it repeatedly until the result is free.
    ''' </summary>
    Private Function Asignar_Nombre(ByVal Nombre0 As String) As String
        ' Only the final character is tested, so a name such as "Sala (2) x" counts as having no
        ' number and becomes "Sala (2) x (1)".
        If Nombre0(Nombre0.Length - 1) = ")" Then
            Dim Texto As String = ""
            Dim Pos_Parentesis As Integer = 0
            ' Pos_Parentesis is overwritten at each "(" found, so it ends at the last opening
            ' bracket before the closing one. With "A (1) (2)" the number read is 2 and the result
            ' is "A (1) (3)".
            For i = 0 To Nombre0.Length - 2
                If Nombre0(i) = "(" Then Pos_Parentesis = i
            Next
            ' Texto keeps every character up to and including the "(", so the prefix and its
            ' spacing stay exactly as they were.
            For j = 0 To Pos_Parentesis
                Texto += Nombre0(j)
            Next
            Dim Numero_Texto As String = ""
            Try
                ' Collects the characters between the last "(" and the closing bracket, which sits
                ' at the last position and is left out.
                For k = Pos_Parentesis + 1 To Nombre0.Length - 2
                    Numero_Texto += Nombre0(k)
                Next
                ' Text that CInt cannot convert, including the empty text of a name ending in
                ' "()", raises the exception handled in the Catch branch.
                Dim Numero As Integer = CInt(Numero_Texto.ToString)
                Texto = Texto & (Numero + 1) & ")"
                Asignar_Nombre = Texto
            Catch ex As Exception
                Asignar_Nombre = Nombre0 & "_Copy"
            End Try
        Else
            Asignar_Nombre = Nombre0 & " (1)"
        End If
        ' Every branch passes its result through Quitar_Comas before the function returns.
        Asignar_Nombre = Quitar_Comas(Asignar_Nombre)
    End Function

    ''' <summary>
    ''' Fills the four lists passed in, which the caller creates, with the active compuertas,
    ''' plenums, filters and accessories named by "/"-separated id texts. Each group runs its own
    ''' query and keeps the order of its id text. An empty id text (a null column) leaves its list
    ''' empty.
    ''' </summary>
    Public Sub Colectar_Accesorios_Y_Opciones(ByVal Texto_Id_Compuertas As String, ByVal Texto_Id_Plenum As String, ByVal Texto_Id_Filtro As String, ByVal Texto_Id_ACC As String, _
                                              ByVal Lista_Compuerta As List(Of Estructura_Compuerta), ByVal Lista_Plenum As List(Of Estructura_Plenum), _
                                              ByVal Lista_Filtro As List(Of Estructura_Filtro), ByVal Lista_Acc As List(Of Estructura_Acc))

        ' Caracter and Valor are used only by the hand-written split of the filter ids further
        ' down.
        Dim Caracter As String
        Dim Valor As String
        Dim Ids_Acc As List(Of String)
        Dim Ids_Compuerta As New List(Of String)
        ' Extraer_Lista runs even for an empty text, where it returns one empty item. The If below
        ' keeps that item from reaching CDbl.
        Ids_Compuerta = Extraer_Lista(Texto_Id_Compuertas, "/")
        Dim Ids_Filtro As List(Of Integer)
        Dim Ids_Plenum As List(Of String)
        Dim Longitud_Filtro As Integer

        'Compuertas
        If Texto_Id_Compuertas <> "" Then
            ' The query gets one "?" placeholder per id, joined by OR inside brackets so the OR
            ' list stays separate from the activation test. For the id text "3/7" it ends with
            ' "(Id_Compuerta=? OR Id_Compuerta=?)". Which activation column is tested depends on
            ' My.Settings.Marca.
            Dim Consulta_Compuerta As String = "SELECT * FROM " & Texto_Tabla_Compuerta & " WHERE " & IIf(My.Settings.Marca = "Daldera", "ActivadoDaldera=True", "Activado=True") & " AND " & "(Id_Compuerta=?"
            ' For a single id this block adds nothing, and the query keeps its one placeholder.
            If Ids_Compuerta.Count > 1 Then
                For m = 1 To Ids_Compuerta.Count - 1
                    Consulta_Compuerta = Consulta_Compuerta & " OR Id_Compuerta=?"
                Next
            End If
            Consulta_Compuerta += ")"
            Dim T_Compuerta As New DataTable
            Dim Adaptador_Compuerta As New System.Data.OleDb.OleDbDataAdapter(Consulta_Compuerta, dBConnection)
            ' OleDb binds "?" placeholders by position, not by name, so the values must be added
            ' in the same order and number as the placeholders were written. The repeated
            ' parameter name has no effect. CDbl raises an exception for an id piece that is not
            ' numeric, which stops the whole collection.
            For Each Id_Texto In Ids_Compuerta
                Adaptador_Compuerta.SelectCommand.Parameters.AddWithValue("Id_Compuerta", CDbl(Id_Texto))
            Next
            T_Compuerta.Clear()
            ' The shared dBConnection is opened just for the Fill and closed right after it, so
            ' the connection is closed again when this block completes.
            dBConnection.Open()
            Adaptador_Compuerta.Fill(T_Compuerta)
            dBConnection.Close()
            Dim Compuertas As New List(Of Estructura_Compuerta)
            ' Rows come back in database order, and each one becomes an Estructura_Compuerta that
            ' reads its columns by position.
            For Each Fila_Compuerta As System.Data.DataRow In T_Compuerta.Rows
                Dim Compuerta As New Estructura_Compuerta(Fila_Compuerta)
                Compuertas.Add(Compuerta)
            Next
            ' The result is put in the order of the id text, not the database order. An id with no
            ' active row is dropped, and an id written twice in the text adds the same object
            ' twice. The Integer id is compared with the text after VB converts the text to a
            ' number, so "07" matches 7.
            For Each Id_Texto In Ids_Compuerta
                For Each Compuerta In Compuertas
                    If Compuerta.Id_Compuerta = Id_Texto Then Lista_Compuerta.Add(Compuerta)
                Next
            Next
        End If

        'Plenum
        Ids_Plenum = New List(Of String)
        ' Plenums use the same scheme as the compuertas: one positional placeholder and parameter
        ' per id, then reordering by the id text.
        Ids_Plenum = Extraer_Lista(Texto_Id_Plenum, "/")
        If Texto_Id_Plenum <> "" Then
            Dim Consulta_Plenum As String = "SELECT * FROM " & Texto_Tabla_Plenum & " WHERE " & IIf(My.Settings.Marca = "Daldera", "ActivadoDaldera=True", "Activado=True") & " AND " & "(Id_Plenum=?"
            ' No count test is needed here: with a single id the loop runs from 1 to 0 and adds
            ' nothing.
            For v = 1 To Ids_Plenum.Count - 1
                Consulta_Plenum = Consulta_Plenum & " OR Id_Plenum=?"
            Next
            Consulta_Plenum += ")"
            Dim T_Plenum As New DataTable
            Dim Adaptador_Plenum As New System.Data.OleDb.OleDbDataAdapter(Consulta_Plenum, dBConnection)
            For Each Id_Texto In Ids_Plenum
                Adaptador_Plenum.SelectCommand.Parameters.AddWithValue("Id_Plenum", CDbl(Id_Texto))
            Next
            T_Plenum.Clear()
            dBConnection.Open()
            Adaptador_Plenum.Fill(T_Plenum)
            dBConnection.Close()
            Dim Plenums As New List(Of Estructura_Plenum)
            For Each Fila_Plenum As System.Data.DataRow In T_Plenum.Rows
                Dim Plenum As New Estructura_Plenum(Fila_Plenum)
                Plenums.Add(Plenum)
            Next
            ' Reorders the rows to match the id text as for the compuertas. Ids with no active row
            ' are skipped.
            For Each Id_Texto In Ids_Plenum
                For Each Plenum In Plenums
                    If Plenum.Id_Plenum = Id_Texto Then Lista_Plenum.Add(Plenum)
                Next
            Next
        End If

        'Filtros
        Longitud_Filtro = Texto_Id_Filtro.Length
        ' Caracter and Valor are reset before the split because the filter ids do not go through
        ' Extraer_Lista.
        Caracter = ""
        Valor = ""
        Ids_Filtro = New List(Of Integer)
        ' This is the same split as Extraer_Lista, done by hand into integers. The value after the
        ' last "/" is added after the loop, so it too must be integer text. An empty text (a null
        ' column) gives no id, as in the other groups.
        For z = 0 To Longitud_Filtro - 1
            Caracter = Texto_Id_Filtro(z)
            If Not Caracter = "/" Then
                Valor += Caracter
            Else
                ' An empty piece, as in "4//5", reaches CInt as empty text and raises an
                ' exception.
                Ids_Filtro.Add(CInt(Valor))
                Valor = ""
            End If
        Next
        If Texto_Id_Filtro <> "" Then Ids_Filtro.Add(CInt(Valor))
        ' When there are no ids, no query runs and Lista_Filtro is left exactly as the caller
        ' passed it.
        If Ids_Filtro.Count > 0 Then
            ' Here each id is written into the SQL text as an Integer rather than bound as a
            ' parameter. For ids 2 and 5 the condition ends "(Id_Filtro=2 OR Id_Filtro=5)".
            Dim Consulta_Filtro As String = "SELECT * FROM " & Texto_Tabla_Filtro & " WHERE " & IIf(My.Settings.Marca = "Daldera", "ActivadoDaldera=True", "Activado=True") & " AND " & "(Id_Filtro=" & Ids_Filtro(0)
            If Ids_Filtro.Count > 1 Then
                For af = 1 To Ids_Filtro.Count - 1
                    Consulta_Filtro = Consulta_Filtro & " OR Id_Filtro=" & Ids_Filtro(af)
                Next
            End If
            Consulta_Filtro += ")"
            Dim T_Filtro As New DataTable
            Dim Adaptador_Filtro As New System.Data.OleDb.OleDbDataAdapter(Consulta_Filtro, dBConnection)
            T_Filtro.Clear()
            dBConnection.Open()
            Adaptador_Filtro.Fill(T_Filtro)
            dBConnection.Close()
            Dim Filtros As New List(Of Estructura_Filtro)
            For Each Fila_Filtro As System.Data.DataRow In T_Filtro.Rows
                Dim Filtro As New Estructura_Filtro(Fila_Filtro)
                Filtros.Add(Filtro)
            Next
            ' Reorders by the integer id list. Both sides are Integers here, so no text conversion
            ' takes part in the match.
            For Each Id_Filtro In Ids_Filtro
                For Each Filtro In Filtros
                    If Filtro.Id_Filtro = Id_Filtro Then Lista_Filtro.Add(Filtro)
                Next
            Next
        End If

        'Accesorios
        Ids_Acc = New List(Of String)
        ' Accessories follow the compuerta pattern, with positional parameters on the Id_ACC
        ' column and reordering by the id text.
        Ids_Acc = Extraer_Lista(Texto_Id_ACC, "/")
        If Texto_Id_ACC <> "" Then
            Dim Consulta_Acc As String = "SELECT * FROM " & Texto_Tabla_Acc & " WHERE " & IIf(My.Settings.Marca = "Daldera", "ActivadoDaldera=True", "Activado=True") & " AND " & "(Id_ACC=?"
            If Ids_Acc.Count > 1 Then
                For ao = 1 To Ids_Acc.Count - 1
                    Consulta_Acc = Consulta_Acc & " OR Id_ACC=?"
                Next
            End If
            Consulta_Acc += ")"
            Dim T_Acc As New DataTable
            Dim Adaptador_Acc As New System.Data.OleDb.OleDbDataAdapter(Consulta_Acc, dBConnection)
            For Each Id_Texto In Ids_Acc
                Adaptador_Acc.SelectCommand.Parameters.AddWithValue("Id_ACC", CDbl(Id_Texto))
            Next
            T_Acc.Clear()
            dBConnection.Open()
            Adaptador_Acc.Fill(T_Acc)
            dBConnection.Close()
            Dim Accesorios As New List(Of Estructura_Acc)
            For Each Fila_Acc As System.Data.DataRow In T_Acc.Rows
                Dim Acc As New Estructura_Acc(Fila_Acc)
                Accesorios.Add(Acc)
            Next
            ' As in the other groups, output order follows the id text, missing ids are skipped
            ' and repeated ids are added again.
            For Each Id_Texto In Ids_Acc
                For Each Acc In Accesorios
                    If Acc.Id_Acc = Id_Texto Then Lista_Acc.Add(Acc)
                Next
            Next
        End If

    End Sub

    ''' <summary>
    ''' Returns the diffuser of Local_En_Curso at the given column and row, or Nothing when none
    ''' matches. The loop does not stop at a match, so if two diffusers share a cell the last one in
    ''' Difusores is returned. A default Estructure_Difusor sits at column 1, row 1.
    ''' </summary>
    Public Function DifusorColFil(ByVal columna As Integer, ByVal fila As Integer) As Estructure_Difusor
        DifusorColFil = Nothing
        With Local_En_Curso
            For Each Difusor As Estructure_Difusor In .Difusores
                If Difusor.ColumnaX = columna And Difusor.LineaY = fila Then DifusorColFil = Difusor
            Next
        End With
    End Function

    ''' <summary>
    ''' Splits the text at each "/" and keeps empty pieces: "12/5" gives "12" and "5", "12/" gives
    ''' "12" and "", and "" gives a single empty item. The list is never empty, so callers that must
    ''' skip an empty text test the text itself. Texto must not be Nothing, because its Length is
    ''' read first.
    ''' </summary>
    Public Function Extraer_Lista(ByVal Texto As String, Optional ByVal Separador As String = "/") As List(Of String)
        Dim Longitud As Integer = Texto.Length
        Dim Caracter As String = ""
        Dim Contador As Integer
        Dim Valor As String = ""
        Contador = 0
        Dim Lista As New List(Of String)
        Lista.Clear()
        Contador = 0
        For i = 0 To Longitud - 1
            Caracter = Texto(i)
            If Caracter <> "/" Then
                Valor += Caracter
            Else
                Lista.Add(Valor)
                Valor = ""
                Contador = Contador + 1
            End If
        Next
        ' The piece after the last "/" has no separator after it, so it is added here. This is
        ' also what yields the single empty item for an empty text.
        Lista.Add(Valor)
        Return Lista
    End Function

#Region "Estructuras de datos"

    ''' <summary>
    ''' The whole project as saved: its name, client and comments, the zones with their rooms, the
    ''' current selection, the two counters that hand out zone and room ids, and the saving state.
    ''' </summary>
    <Serializable()>
    Public Class Estructura_Proyecto
        Public Nombre_Proyecto As String
        Public Nombre_Cliente As String
        Public Comentarios_Proyecto As String
        Public Lista_Zonas As List(Of Estructura_Zona)
        Public Zonas_Activadas As Boolean
        Public Seleccion As Estructura_Seleccion
        ''' <summary>
        ''' Next id for a zone. The Estructura_Zona constructor reads it and then increments it,
        ''' copies included, so each zone built gets a higher id than the one before.
        ''' </summary>
        Public Indice_Zonas_Creadas As Integer
        ''' <summary>
        ''' Next id for a room, read and incremented the same way by the Estructura_Local
        ''' constructor. Room ids are counted across the whole project, not per zone.
        ''' </summary>
        Public Indice_Locales_Creados As Integer
        Public Selecciona_Local_Visible As Boolean
        Public Nombre_Guardado As String = ""
        ''' <summary>
        ''' Defaults to the current user's desktop folder, taken from the environment when the
        ''' project object is created.
        ''' </summary>
        Public Directorio_Trabajo As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Public Proyecto_Guardado As Boolean = False


        Public Sub New()
            ' The default project name comes from Nombre_Nuevo_Proyecto for the current
            ' ValorIdioma.
            Nombre_Proyecto = Nombre_Nuevo_Proyecto(ValorIdioma)
            Nombre_Cliente = ""
            Comentarios_Proyecto = ""

            Dim _Lista_Zonas As New List(Of Estructura_Zona)
            ' The selection starts empty: no zone selected, both ids 0 and the name "?".
            Dim _Seleccion As New Estructura_Seleccion(Nothing)
            Seleccion = _Seleccion
            Lista_Zonas = _Lista_Zonas

            Zonas_Activadas = False

            ' Both counters start at 0, so with ValorIdioma 0 the first zone created is named
            ' "Zona_0" and the first room gets Id_Local 0.
            Indice_Zonas_Creadas = 0
            Indice_Locales_Creados = 0
            Selecciona_Local_Visible = False

        End Sub

    End Class

    ''' <summary>
    ''' Records a selection by zone id and room id, with a flag and a display name.
    ''' </summary>
    <Serializable()>
    Public Class Estructura_Seleccion
        Public Zona_Seleccionada As Boolean
        Public Id_Zona As Integer
        Public Id_Local As Integer
        Public Nombre_Seleccion As String

        ''' <summary>
        ''' Copies every field of another selection, or sets the empty selection when given Nothing.
        ''' All fields are values or Strings, so the copy is independent of its source.
        ''' </summary>
        Public Sub New(Optional ByVal Seleccion_A_Copiar As Estructura_Seleccion = Nothing)
            If Seleccion_A_Copiar Is Nothing Then
                Zona_Seleccionada = False
                Id_Local = 0
                Id_Zona = 0
                Nombre_Seleccion = "?"
            Else
                Zona_Seleccionada = Seleccion_A_Copiar.Zona_Seleccionada
                Id_Local = Seleccion_A_Copiar.Id_Local
                Id_Zona = Seleccion_A_Copiar.Id_Zona
                Nombre_Seleccion = Seleccion_A_Copiar.Nombre_Seleccion
            End If
        End Sub

    End Class

    ''' <summary>
    ''' A zone of the project and the rooms it contains.
    ''' </summary>
    <Serializable()>
    Public Class Estructura_Zona

        Public Nombre_Zona As String
        Public Id_Zona As Integer
        Public Listado_Locales As List(Of Estructura_Local)
        Public Indice_Zona As Integer

        ''' <summary>
        ''' Every construction, copies included, takes the next Proyecto.Indice_Zonas_Creadas as
        ''' Id_Zona and as Indice_Zona. A new zone gets a default name and no rooms. A copy gets a
        ''' free name and a copy of each room of the source.
        ''' </summary>
        Public Sub New(Optional ByVal Zona_A_Copiar As Estructura_Zona = Nothing)
            Id_Zona = Proyecto.Indice_Zonas_Creadas
            Proyecto.Indice_Zonas_Creadas += 1
            Indice_Zona = Id_Zona

            Dim Nombre_Buscado As String
            If Zona_A_Copiar Is Nothing Then
                ' Default names are indexed by ValorIdioma, so that value must be 0 to 3. With
                ' index 0 and id 2 the name is "Zona_2".
                Dim Nombres_Zona() As String = {"Zona", "Zone", "Zone", "Zone"}
                Nombre_Zona = Nombres_Zona(ValorIdioma) & "_" & Id_Zona
            Else
                ' Starting from the source name, Asignar_Nombre is applied until no zone in
                ' Proyecto.Lista_Zonas uses the result. Copying "Zona_0" when "Zona_0 (1)" exists
                ' gives "Zona_0 (2)".
                Nombre_Buscado = Asignar_Nombre(Zona_A_Copiar.Nombre_Zona)
                Dim Nombre_Repetido As Boolean = True
                While Nombre_Repetido
                    Nombre_Repetido = False
                    For Each Zona_Existente In Proyecto.Lista_Zonas
                        If Zona_Existente.Nombre_Zona = Nombre_Buscado Then Nombre_Repetido = True
                    Next
                    If Nombre_Repetido Then Nombre_Buscado = Asignar_Nombre(Nombre_Buscado)
                End While
                Nombre_Zona = Nombre_Buscado
            End If

            Dim _Listado_Locales As New List(Of Estructura_Local)
            Listado_Locales = _Listado_Locales

            If Not Zona_A_Copiar Is Nothing Then
                ' Each Estructura_Local copy already takes a new id and a name that is free in
                ' Proyecto.Lista_Zonas. It does not check the rooms copied before it into this new
                ' list.
                For Each Local In Zona_A_Copiar.Listado_Locales
                    Dim Local_nuevo As New Estructura_Local(Local)
                    Listado_Locales.Add(Local_nuevo)
                Next

                ' This second pass removes clashes among the copies themselves. Only the copy with
                ' the higher Id_Local is renamed, so of two equal names the earlier copy keeps its
                ' name. Example: if the project already holds "Sala" and "Sala (1)", the copy of
                ' "Sala" becomes "Sala (2)", and the copy of "Sala (1)" also reaches "Sala (2)".
                ' This pass then renames the second copy to "Sala (3)".
                For Each Local_añadido In Listado_Locales
                    Dim Nombre_Repetido As Boolean = True
                    While Nombre_Repetido
                        Nombre_Repetido = False
                        For Each Local_existente In Listado_Locales
                            ' Estructura_Local does not override Equals, so this compares
                            ' references and skips the room being checked.
                            If Not Local_existente.Equals(Local_añadido) And Local_existente.Nombre_Local = Local_añadido.Nombre_Local And Local_existente.Id_Local < Local_añadido.Id_Local Then Nombre_Repetido = True
                        Next
                        ' Names are checked again against every room in the project, because a
                        ' rename made in this pass can land on a name that is already taken.
                        For Each Zona In Proyecto.Lista_Zonas
                            For Each Local_existente In Zona.Listado_Locales
                                If Local_existente.Nombre_Local = Local_añadido.Nombre_Local Then Nombre_Repetido = True
                            Next
                        Next
                        If Nombre_Repetido Then Local_añadido.Nombre_Local = Asignar_Nombre(Local_añadido.Nombre_Local)
                    End While
                Next
            End If

        End Sub
    End Class

    ''' <summary>
    ''' A supply diffuser's catalogue data, loaded from one row of Tabla_Impulsion by its Id, plus
    ''' the compuertas, plenums, filters and accessories that row allows.
    ''' </summary>
    <Serializable()>
    Public Class Estructura_Plantilla_Impulsion


        ''' <summary>
        ''' These two factors and the initial angle get defaults in the constructor when their cells
        ''' are empty or null. Factor_Choque_Venas is the exception and stays 0.
        ''' </summary>
        Public Factor_Choque_Venas As Single
        Public Factor_Choque_Pared As Single
        Public Angulo_Horizontal_Inicial As Integer
        Public Tipo_Vena As String

        Public Forma As String
        Public Id_difusor As Integer
        Public Id_Tarifa As Integer 'Id del difusor con el que comparte precios. Si no tiene diferente precio, es el mismo.
        Public Direcciones As Integer
        Public Configuracion As Integer
        ''' <summary>
        ''' Four texts each, filled from consecutive columns. Familia(0) also names the subfolder of
        ''' the photo and drawing paths.
        ''' </summary>
        Public Familia(3) As String
        Public Serie(3) As String
        Public Modelo(3) As String
        Public Referencia As String
        Public RefDaldera As String

        'Condiciones
        Public K1_Lista As List(Of Single)
        ''' <summary>
        ''' K1_Lista, K_dP_Lista and the three sound lists stay Nothing when their column is null,
        ''' so code reading them must handle Nothing.
        ''' </summary>
        Public K2 As Single
        Public K3 As Single
        Public KTurbulento As Single

        'Opciones 
        Public Lista_Compuerta As List(Of Estructura_Compuerta)
        ''' <summary>
        ''' The option lists are created by the constructor after the row is read, so they are never
        ''' Nothing once construction finishes, even when they are empty.
        ''' </summary>
        Public Lista_Plenum As List(Of Estructura_Plenum)
        Public Lista_Filtro As List(Of Estructura_Filtro)
        Public Lista_Acc As List(Of Estructura_Acc)

        'Dimensiones
        Public dB_Frecuencia_Max As Single
        ''' <summary>
        ''' Length and height limits come from cells read as text and converted under the comma
        ''' culture set in the constructor.
        ''' </summary>
        Public Longitud_Lista As String
        Public Longitud_Max As Single
        Public Longitud_Min As Single
        Public Longitud_Paso As Single
        Public Longitud_Nominal_Real_A As Single
        Public Longitud_Nominal_Real_B As Single
        Public Longitud_Unidad As String
        Public Longitud_Texto(3) As String
        Public Altura_Desactivada As Boolean
        Public Altura_Lista As String
        Public Altura_Max As Single
        Public Altura_Min As Single
        Public Altura_Paso As Single
        Public Altura_Nominal_Real_A As Single
        Public Altura_Nominal_Real_B As Single
        Public Altura_Unidad As String
        Public Altura_Texto(3) As String
        'Factores de Presion
        Public Ak_Variables As String
        Public Ak_Longitud_A As Single
        Public Ak_Longitud_B As Single
        Public Ak_Altura_A As Single
        Public Ak_Altura_B As Single
        ''' <summary>
        ''' Starts as a single element holding 0. It is resized only when the row holds an Ak list
        ''' and Ak_Variables names one of the list modes.
        ''' </summary>
        Public Ak_Lista(0) As Single
        Public K_dP_Lista As List(Of Single)

        'Ruidos
        Public Lista_Sonido_K1 As List(Of Single)
        Public Lista_Sonido_K2 As List(Of Single)
        Public Lista_Sonido_K3 As List(Of Single)
        Public Sonido_Q As Single

        Public Factor_Impulsion_Variable As Boolean
        Public Config_Primera_Deflexion As String
        Public Config_Segunda_Deflexion As String
        Public Factor_Impulsion As Single
        Public Tipo_Difusion As String 'Tabara, toberas, rejillas frontales o laterales
        Public Instalacion_Pared As Boolean
        ''' <summary>
        ''' Eight values, filled from columns 64 to 71.
        ''' </summary>
        Public Factor_Correccion_Sonido(7) As Integer

        Public Flujo_Turbulento As Boolean

        Public Ruta_Foto As List(Of String)
        Public Ruta_Plano As List(Of String)
        Public Ruta_Video As List(Of String)
        Public Ruta_Fichas_Producto As List(Of String)
        Public Ruta_Fichas_Producto_Daldera As List(Of String)
        Public Ruta_Revit As List(Of String)

        ''''caudales dinámicos''''

        Public Condicion_A As Single
        Public Condicion_B As Single
        Public Impulsion_Retorno As Boolean
        Public Direcciones_Permitidas As Integer
        Public Altura_Inicial As String
        Public Activado_FG As Boolean
        Public Ruta_Fichas_Producto_FG As List(Of String)



        ''' <summary>
        ''' Reads the row for Id_difusor0 and converts its cells by position. The culture is changed
        ''' first because many cells arrive as text and VB's implicit conversions parse them by the
        ''' thread culture. The option lists are loaded last, outside the row loop.
        ''' </summary>
        Public Sub New(ByVal Id_difusor0 As Integer)
            Dim ConsultaK As System.Data.OleDb.OleDbDataAdapter
            Dim fila_K As System.Data.DataRow
            Dim Colectar_K As String


            Dim currentCulture As System.Globalization.CultureInfo
            Dim separadorDecimal As String = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
            Dim separadorMiles As String = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator

            ' Cambiar temporalmente al separador hispano.
            currentCulture = New System.Globalization.CultureInfo(Globalization.CultureInfo.CurrentCulture.Name)
            ' The culture object here is new, built from the current culture's name, so only this
            ' object's two separators change, not the object the thread held before.
            currentCulture.NumberFormat.NumberDecimalSeparator = ","
            currentCulture.NumberFormat.NumberGroupSeparator = "."
            ' From here on, text such as "0,35" converts to 0.35 in every implicit conversion and
            ' CSng call below.
            System.Threading.Thread.CurrentThread.CurrentCulture = currentCulture
            Try


            Id_difusor = Id_difusor0
            Dim T_K_Impulsion_Variables As New DataTable
            Dim ConsultaOpcionesCompuerta As String = ""
            Dim ConsultaOpcionesPlenum As String = ""
            Dim ConsultaOpcionesFiltro As String = ""
            Dim ConsultaOpcionesAcc As String = ""

            ' The Id is an Integer concatenated into the SQL. If no row matches, the loop below
            ' does nothing: the fields keep their defaults and all four option lists end up empty.
            Colectar_K = "SELECT * FROM " & Tabla_Impulsion & " where Id =" & Id_difusor
            T_K_Impulsion_Variables.Reset()
            dBConnection.Open()
            ConsultaK = New System.Data.OleDb.OleDbDataAdapter(Colectar_K, dBConnection)
            ConsultaK.Fill(T_K_Impulsion_Variables)

            dBConnection.Close()

            ' With several matching rows, each one overwrites the same fields and the values of
            ' the last row remain.
            For Each fila_K In T_K_Impulsion_Variables.Rows


                Tipo_Difusion = fila_K(1).ToString
                ' True only for these three exact type texts, so a cell written any other way
                ' counts as not installed on a wall.
                Instalacion_Pared = (Tipo_Difusion = "Rejillas (pared)" Or Tipo_Difusion = "Toberas de largo alcance (pared)" Or Tipo_Difusion = "Rejillas (consola)")
                ' Numeric cells are read as text and converted by VB, so each one must hold text
                ' that the comma culture can parse. Empty text does not convert to a number.
                Direcciones = fila_K(2).ToString
                Configuracion = fila_K(3).ToString

                Familia(0) = fila_K(4).ToString
                Familia(1) = fila_K(5).ToString
                Familia(2) = fila_K(6).ToString
                Familia(3) = fila_K(7).ToString

                Serie(0) = fila_K(8).ToString
                Serie(1) = fila_K(9).ToString
                Serie(2) = fila_K(10).ToString
                Serie(3) = fila_K(11).ToString

                Modelo(0) = fila_K(12).ToString
                Modelo(1) = fila_K(13).ToString
                Modelo(2) = fila_K(14).ToString
                Modelo(3) = fila_K(15).ToString

                Referencia = fila_K(16).ToString

                Forma = fila_K(17).ToString

                Longitud_Lista = fila_K(18).ToString
                Longitud_Max = fila_K(19).ToString
                Longitud_Min = fila_K(20).ToString
                Longitud_Paso = fila_K(21).ToString
                Longitud_Nominal_Real_A = fila_K(22).ToString
                Longitud_Nominal_Real_B = fila_K(23).ToString
                ' These four cells are placed in a new array that replaces Longitud_Texto, while
                ' Altura_Texto keeps its array and is filled slot by slot.
                Dim Textos_Longitud() As String = {fila_K(24), fila_K(25), fila_K(26), fila_K(27)}
                Longitud_Texto = Textos_Longitud
                Longitud_Unidad = fila_K(28).ToString

                ' A Boolean read from text, so the cell must hold text that converts to Boolean,
                ' such as True or False.
                Altura_Desactivada = fila_K(29).ToString
                Altura_Lista = fila_K(30).ToString
                Altura_Max = fila_K(31).ToString
                Altura_Min = fila_K(32).ToString
                Altura_Paso = fila_K(33).ToString
                Altura_Nominal_Real_A = fila_K(34).ToString
                Altura_Nominal_Real_B = fila_K(35).ToString
                Altura_Texto(0) = fila_K(36).ToString
                Altura_Texto(1) = fila_K(37).ToString
                Altura_Texto(2) = fila_K(38).ToString
                Altura_Texto(3) = fila_K(39).ToString


                Altura_Unidad = fila_K(40).ToString
                Ak_Variables = fila_K(41).ToString
                Ak_Longitud_A = fila_K(42).ToString
                Ak_Longitud_B = fila_K(43).ToString
                Ak_Altura_A = fila_K(44).ToString
                Ak_Altura_B = fila_K(45).ToString
                ' The Ak list is parsed only for the three list modes of Ak_Variables and a
                ' non-null column 46. Otherwise Ak_Lista keeps its single 0.
                Dim HayAk As Boolean = Ak_Variables = "Lista altura" Or Ak_Variables = "Lista longitud y altura" Or Ak_Variables = "Lista longitud"
                If Not (fila_K(46) Is DBNull.Value) And HayAk Then
                    Dim V As String = fila_K(46).ToString
                    Dim VLong As Integer = V.Length

                    Dim Caracter As String = ""
                    Dim Numerico As String = ""
                    Dim Contar_Barras As Integer = 0


                    ' A first pass counts the slashes to size the array: n slashes give n+1
                    ' values.
                    For ID_Caracter = 0 To VLong - 1
                        Caracter = V(ID_Caracter)
                        If Caracter = "/" Then
                            Contar_Barras = Contar_Barras + 1
                        End If
                    Next

                    ReDim Ak_Lista(Contar_Barras)
                    Contar_Barras = 0

                    ' The second pass fills the array, and each piece converts to Single under the
                    ' comma culture. With "0,1/0,2/0,4" the two slashes give Ak_Lista(0 to 2) =
                    ' 0.1, 0.2 and 0.4.
                    For ID_Caracter = 0 To VLong - 1
                        Caracter = V(ID_Caracter)
                        If Not Caracter = "/" Then
                            Numerico += Caracter
                        Else
                            Ak_Lista(Contar_Barras) = Numerico
                            Numerico = ""
                            Contar_Barras = Contar_Barras + 1
                        End If
                    Next

                    ' The last piece has no slash after it, so it is stored after the loop.
                    Ak_Lista(Contar_Barras) = Numerico


                End If

                ' Column 47 fills K_dP_Lista. Each piece from Extraer_Lista goes through CSng, so
                ' an empty piece, such as one left by a trailing "/", cannot be converted.
                If Not (fila_K(47) Is DBNull.Value) Then

                    K_dP_Lista = New List(Of Single)

                    ' The column value is handed to Extraer_Lista, which takes a String, so VB
                    ' converts it to text first.
                    For Each Valor In Extraer_Lista(fila_K(47), "/")
                        K_dP_Lista.Add(CSng(Valor))
                    Next

                End If

                ' K1_Lista is parsed the same way from column 48.
                If Not (fila_K(48) Is DBNull.Value) Then

                    K1_Lista = New List(Of Single)

                    For Each Valor In Extraer_Lista(fila_K(48), "/")
                        K1_Lista.Add(CSng(Valor))
                    Next

                End If

                K2 = fila_K(49).ToString
                K3 = fila_K(50).ToString
                KTurbulento = fila_K(51).ToString



                ' The three sound lists come from columns 52, 53 and 54. Each is left Nothing when
                ' its column is null.
                If Not (fila_K(52) Is DBNull.Value) Then

                    Lista_Sonido_K1 = New List(Of Single)

                    For Each Valor In Extraer_Lista(fila_K(52), "/")
                        Lista_Sonido_K1.Add(CSng(Valor))
                    Next

                End If

                If Not (fila_K(53) Is DBNull.Value) Then

                    Lista_Sonido_K2 = New List(Of Single)

                    For Each Valor In Extraer_Lista(fila_K(53), "/")
                        Lista_Sonido_K2.Add(CSng(Valor))
                    Next

                End If

                If Not (fila_K(54) Is DBNull.Value) Then

                    Lista_Sonido_K3 = New List(Of Single)

                    For Each Valor In Extraer_Lista(fila_K(54), "/")
                        Lista_Sonido_K3.Add(CSng(Valor))
                    Next

                End If

                Sonido_Q = fila_K(55).ToString
                Config_Primera_Deflexion = fila_K(56).ToString
                Config_Segunda_Deflexion = fila_K(57).ToString
                Factor_Impulsion_Variable = fila_K(58).ToString

                ' An empty cell leaves Factor_Choque_Venas at 0, while the wall factor and the
                ' initial angle below get fixed defaults instead.
                If Not CStr(fila_K(59).ToString) = "" Then
                    Factor_Choque_Venas = fila_K(59).ToString
                End If

                ' Testing for empty text also covers a null cell, because DBNull.ToString returns
                ' an empty string.
                If CStr(fila_K(60).ToString) = "" Then
                    Factor_Choque_Pared = 3.5
                Else
                    Factor_Choque_Pared = fila_K(60).ToString
                End If

                ' This test checks DBNull only, so an empty but non-null text goes to the
                ' conversion instead of taking the default of 12.
                If fila_K(61) Is DBNull.Value Then
                    Angulo_Horizontal_Inicial = 12
                Else
                    Angulo_Horizontal_Inicial = fila_K(61).ToString
                End If

                Tipo_Vena = fila_K(62).ToString


                Flujo_Turbulento = fila_K(63).ToString

                Factor_Correccion_Sonido.Initialize()
                ' Columns 64 to 71 map to slots 0 to 7. An empty cell leaves its slot at 0.
                For K = 0 To 7
                    If Not CStr(fila_K(64 + K).ToString) = "" Then Factor_Correccion_Sonido(K) = fila_K(64 + K).ToString
                Next

                ' Photo and drawing names become relative paths under a subfolder named by
                ' Familia(0), with ".bmp" added. For example, Familia(0) "F" and the cell "a/b"
                ' give "\Fotos\F\a.bmp" and "\Fotos\F\b.bmp".
                If Not (fila_K(74) Is DBNull.Value) Then
                    Ruta_Foto = Extraer_Lista(CStr(fila_K(74)), "/")
                    For O = 0 To Ruta_Foto.Count - 1
                        Ruta_Foto(O) = "\Fotos\" & Familia(0) & "\" & Ruta_Foto(O) & ".bmp"
                    Next
                End If


                If Not (fila_K(75) Is DBNull.Value) Then
                    Ruta_Plano = Extraer_Lista(CStr(fila_K(75)), "/")
                    For O = 0 To Ruta_Plano.Count - 1
                        Ruta_Plano(O) = "\Planos\" & Familia(0) & "\" & Ruta_Plano(O) & ".bmp"
                    Next

                End If

                ' Video names get only the folder prefix, with no family subfolder and no
                ' extension added.
                If Not (fila_K(76) Is DBNull.Value) Then
                    Ruta_Video = Extraer_Lista(CStr(fila_K(76)), "/")
                    For O = 0 To Ruta_Video.Count - 1
                        Ruta_Video(O) = "\Videos\" & Ruta_Video(O)
                    Next
                End If

                ' Tested for DBNull only, so an empty but non-null cell still produces one path,
                ' "\Fichas\".
                If Not (fila_K(77) Is DBNull.Value) Then
                    Ruta_Fichas_Producto = Extraer_Lista(CStr(fila_K(77)), "/")
                    For O = 0 To Ruta_Fichas_Producto.Count - 1
                        Ruta_Fichas_Producto(O) = "\Fichas\" & Ruta_Fichas_Producto(O)
                    Next
                End If

                If Not CStr(fila_K(78).ToString) = "" Then
                    Ruta_Fichas_Producto_Daldera = Extraer_Lista(CStr(fila_K(78)), "/")
                    For O = 0 To Ruta_Fichas_Producto_Daldera.Count - 1
                        Ruta_Fichas_Producto_Daldera(O) = "\FichasDaldera\" & Ruta_Fichas_Producto_Daldera(O)
                    Next
                Else
                    ' When column 78 is empty, Ruta_Fichas_Producto_Daldera is the same list
                    ' object as Ruta_Fichas_Producto, so changing one changes the other. It is
                    ' Nothing whenever Ruta_Fichas_Producto is Nothing.
                    Ruta_Fichas_Producto_Daldera = Ruta_Fichas_Producto
                End If

                ' Column 79 paths get only their folder prefix and stay Nothing when the column is
                ' null.
                If Not (fila_K(79) Is DBNull.Value) Then
                    Ruta_Revit = Extraer_Lista(CStr(fila_K(79)), "/")
                    For O = 0 To Ruta_Revit.Count - 1
                        Ruta_Revit(O) = "\Revit\" & Ruta_Revit(O)
                    Next

                End If

                'Condiciones especiales

                Condicion_A = 1000
                ' Condicion_A and Condicion_B start at 1000 and 0 and are replaced only when
                ' columns 81 and 82 hold values.
                Condicion_B = 0

                If Not fila_K(81) Is DBNull.Value Then Condicion_A = CSng(fila_K(81).ToString)
                If Not fila_K(82) Is DBNull.Value Then Condicion_B = CSng(fila_K(82).ToString)

                ' These four texts are "/"-separated ids for Colectar_Accesorios_Y_Opciones. A
                ' null column leaves an empty text, which gives an empty list.
                If Not fila_K(83) Is DBNull.Value Then ConsultaOpcionesCompuerta = fila_K(83).ToString
                If Not fila_K(84) Is DBNull.Value Then ConsultaOpcionesPlenum = fila_K(84).ToString
                If Not fila_K(85) Is DBNull.Value Then ConsultaOpcionesFiltro = fila_K(85).ToString
                If Not fila_K(86) Is DBNull.Value Then ConsultaOpcionesAcc = fila_K(86).ToString
                ' Impulsion_Retorno is text converted to Boolean.
                Impulsion_Retorno = fila_K(87).ToString

                ' Direcciones_Permitidas stays 0 when the column is null.
                If Not fila_K(88) Is DBNull.Value Then Direcciones_Permitidas = fila_K(88).ToString
                RefDaldera = fila_K(89).ToString 'Daldera
                ' A null column 92 makes the diffuser its own Id_Tarifa.
                Id_Tarifa = IIf(Not fila_K(92) Is DBNull.Value, fila_K(92).ToString, Id_difusor0) 'Id_Tarifa

                If Not fila_K(93) Is DBNull.Value Then Altura_Inicial = fila_K(93).ToString
                If Not fila_K(94) Is DBNull.Value Then Activado_FG = fila_K(94).ToString

                ' Tested as text, so both null and empty fall back to sharing the
                ' Ruta_Fichas_Producto list object, as column 78 does above.
                If Not CStr(fila_K(95).ToString) = "" Then
                    Ruta_Fichas_Producto_FG = Extraer_Lista(CStr(fila_K(95)), "/")
                    For O = 0 To Ruta_Fichas_Producto_FG.Count - 1
                        Ruta_Fichas_Producto_FG(O) = "\FichasFG\" & Ruta_Fichas_Producto_FG(O)
                    Next
                Else
                    Ruta_Fichas_Producto_FG = Ruta_Fichas_Producto
                End If
            Next

            ' The lists are created after the row loop, so they exist even when no row was found.
            ' Colectar_Accesorios_Y_Opciones only adds to them.
            Lista_Compuerta = New List(Of Estructura_Compuerta)
            Lista_Plenum = New List(Of Estructura_Plenum)
            Lista_Filtro = New List(Of Estructura_Filtro)
            Lista_Acc = New List(Of Estructura_Acc)

            ' This call is inside the Try, so its CDbl conversions of the id pieces also run under
            ' the comma culture.
            Colectar_Accesorios_Y_Opciones(ConsultaOpcionesCompuerta, ConsultaOpcionesPlenum, ConsultaOpcionesFiltro, ConsultaOpcionesAcc, Lista_Compuerta, Lista_Plenum, Lista_Filtro, Lista_Acc)

            Finally
            ' Only the two separators were changed, so putting their saved values back on the
            ' clone returns number parsing and formatting to the state found on entry, also when
            ' the template could not be read. Code added after these lines runs with the user's
            ' separators again.
            currentCulture.NumberFormat.NumberDecimalSeparator = separadorDecimal
            currentCulture.NumberFormat.NumberGroupSeparator = separadorMiles
            System.Threading.Thread.CurrentThread.CurrentCulture = currentCulture
            End Try


        End Sub
    End Class

    ''' <summary>
    ''' A compuerta option built from one row of its table, with columns read by position: id,
    ''' tariff id, two references, four descriptions, a Boolean and two sets of three values.
    ''' </summary>
    <Serializable()>
    Public Class Estructura_Compuerta
        Public Id_Compuerta As Integer
        Public Id_Tarifa As Integer
        Public Referencia_Compuerta As String
        Public Referencia_Compuerta_Daldera As String
        Public Descripcion_Compuerta() As String
        Public Regulacion As Boolean
        Public KdP_Compuerta() As Single
        Public LwA_Compuerta() As Single

        Public Sub New(ByVal Fila_Compuerta As System.Data.DataRow)
            ' Id from column 0. Id_Tarifa comes from column 1, or is the compuerta's own id when
            ' that cell is null.
            Id_Compuerta = Fila_Compuerta(0)
            Id_Tarifa = IIf(Not Fila_Compuerta(1) Is DBNull.Value, Fila_Compuerta(1), Fila_Compuerta(0))
            Referencia_Compuerta = Fila_Compuerta(2)
            Referencia_Compuerta_Daldera = Fila_Compuerta(3)
            ' Four description texts come from columns 4 to 7. A null cell leaves Nothing in its
            ' slot.
            ReDim Descripcion_Compuerta(3)
            For i = 0 To 3
                If Not Fila_Compuerta(i + 4) Is DBNull.Value Then Descripcion_Compuerta(i) = Fila_Compuerta(i + 4)
            Next
            Regulacion = Fila_Compuerta(8)

            ' Three pressure values come from columns 9 to 11 and three sound values from 12 to
            ' 14. Null cells leave 0.
            ReDim KdP_Compuerta(2)
            For j = 0 To 2
                If Not Fila_Compuerta(j + 9) Is DBNull.Value Then KdP_Compuerta(j) = Fila_Compuerta(j + 9)
            Next
            ReDim LwA_Compuerta(2)
            For j = 0 To 2
                If Not Fila_Compuerta(j + 12) Is DBNull.Value Then LwA_Compuerta(j) = Fila_Compuerta(j + 12)
            Next
        End Sub

    End Class

    ''' <summary>
    ''' Uses the same column layout as Estructura_Compuerta, with the Boolean in column 8 stored as
    ''' Regulacion.
    ''' </summary>
    <Serializable()>
    Public Class Estructura_Plenum
        Public Id_Plenum As Integer
        Public Id_Tarifa As Integer
        Public Referencia_Plenum As String
        Public Referencia_Plenum_Daldera As String
        Public Descripcion_Plenum() As String
        Public Regulacion As Boolean
        Public KdP_Plenum() As Single
        Public LwA_Plenum() As Single


        ''' <summary>
        ''' Reads columns 0 to 14 exactly as the compuerta constructor does. Null descriptions stay
        ''' Nothing, and null values stay 0.
        ''' </summary>
        Public Sub New(ByVal Fila_Plenum As System.Data.DataRow)
            Id_Plenum = Fila_Plenum(0)
            Id_Tarifa = IIf(Not Fila_Plenum(1) Is DBNull.Value, Fila_Plenum(1), Fila_Plenum(0))
            Referencia_Plenum = Fila_Plenum(2)
            Referencia_Plenum_Daldera = Fila_Plenum(3)
            ReDim Descripcion_Plenum(3)
            For i = 0 To 3
                If Not Fila_Plenum(i + 4) Is DBNull.Value Then Descripcion_Plenum(i) = Fila_Plenum(i + 4)
            Next
            Regulacion = Fila_Plenum(8)

            ReDim KdP_Plenum(2)
            For j = 0 To 2
                If Not Fila_Plenum(j + 9) Is DBNull.Value Then KdP_Plenum(j) = Fila_Plenum(j + 9)
            Next
            ReDim LwA_Plenum(2)
            For j = 0 To 2
                If Not Fila_Plenum(j + 12) Is DBNull.Value Then LwA_Plenum(j) = Fila_Plenum(j + 12)
            Next
        End Sub
    End Class

    ''' <summary>
    ''' Same layout as the compuertas up to column 7, but column 8 holds a "/"-separated KdP list
    ''' and column 9 a single LwA value.
    ''' </summary>
    <Serializable()>
    Public Class Estructura_Filtro

        Public Id_Filtro As Integer
        Public Id_Tarifa As Integer
        Public Referencia_Filtro As String
        Public Referencia_Filtro_Daldera As String
        Public Descripcion_Filtro() As String
        Public KdP_Filtro() As Single
        Public LwA_Filtro As Single
        Public Filtro_Definido As Boolean

        Public Sub New(ByVal Fila_Filtro As System.Data.DataRow)
            Id_Filtro = Fila_Filtro(0)
            Id_Tarifa = IIf(Not Fila_Filtro(1) Is DBNull.Value, Fila_Filtro(1), Fila_Filtro(0))
            Referencia_Filtro = Fila_Filtro(2)
            Referencia_Filtro_Daldera = Fila_Filtro(3)

            Dim Descripcion(3) As String
            For i = 0 To 3
                If Not Fila_Filtro(i + 4) Is DBNull.Value Then Descripcion(i) = Fila_Filtro(i + 4)
            Next

            ' Parsed like the template Ak lists: count the slashes, size the array, then fill it.
            ' When this runs from a template constructor, with the comma culture in effect,
            ' "1,2/3,4" gives KdP_Filtro(0 to 1) = 1.2 and 3.4.
            Dim Valores As String = Fila_Filtro(8)
            Dim Longitud As Integer = Valores.Length

            Dim Caracter As String = ""
            Dim Numerico As String = ""
            Dim Contar_Barras As Integer = 0


            For ID_Caracter = 0 To Longitud - 1
                Caracter = Valores(ID_Caracter)
                If Caracter = "/" Then
                    Contar_Barras = Contar_Barras + 1
                End If
            Next
            ' n slashes give n+1 slots, so the array always has room for the piece after the last
            ' slash.
            ReDim KdP_Filtro(Contar_Barras)
            Contar_Barras = 0

            For ID_Caracter = 0 To Longitud - 1
                Caracter = Valores(ID_Caracter)
                If Not Caracter = "/" Then
                    Numerico += Caracter
                Else
                    If Caracter = "." Or Caracter = "," Or Caracter = Separador_Decimal Then Caracter = Separador_Decimal
                    KdP_Filtro(Contar_Barras) = Numerico
                    Numerico = ""
                    Contar_Barras = Contar_Barras + 1
                End If
            Next

            KdP_Filtro(Contar_Barras) = Numerico

            LwA_Filtro = Fila_Filtro(9)
            ' The description array is built locally and only attached here, after the KdP list
            ' has been parsed.
            Descripcion_Filtro = Descripcion
            Filtro_Definido = True
            ' Id 1 is the one filter flagged as not defined. Every other id counts as defined.
            If Id_Filtro = 1 Then Filtro_Definido = False

        End Sub

    End Class

    ''' <summary>
    ''' An accessory option: the same first eight columns as the other options, with column 8 read
    ''' as CompatiblePlenum.
    ''' </summary>
    <Serializable()>
    Public Class Estructura_Acc

        Public Id_Acc As Integer
        Public Id_Tarifa As Integer
        Public Referencia_Acc As String
        Public Referencia_Acc_Daldera As String
        Public Descripcion_Acc() As String
        Public CompatiblePlenum As Boolean

        Public Sub New(ByVal Fila_Acc As System.Data.DataRow)

            Id_Acc = Fila_Acc(0)
            Id_Tarifa = IIf(Not Fila_Acc(1) Is DBNull.Value, Fila_Acc(1), Fila_Acc(0))
            Referencia_Acc = Fila_Acc(2)
            Referencia_Acc_Daldera = Fila_Acc(3)
            ReDim Descripcion_Acc(3)
            For i = 0 To 3
                If Not Fila_Acc(i + 4) Is DBNull.Value Then Descripcion_Acc(i) = Fila_Acc(i + 4)
            Next
            CompatiblePlenum = Fila_Acc(8)

        End Sub

    End Class

    ''' <summary>
    ''' One line of an article list: code, two descriptions, type, unit price and quantities.
    ''' </summary>
    <Serializable()>
    Public Class Estructura_Articulo_Daldera
        Public Cantidad As Integer
        Public Cantidad_Por_Dif As Integer
        Public COD As String
        Public DESC1 As String
        Public DESC2 As String
        Public Tipo As String
        Public PU As String

        Public Sub New(ByVal Cantidad0 As Integer, ByVal COD0 As String, ByVal DESC10 As String, ByVal DESC20 As String, ByVal Tipo0 As String, Optional PU0 As Single = -1, Optional Cantidad_Por_Dif0 As Integer = 1)
            ' The stored quantity is the product of the two counts. For example, 3 with 2 per
            ' diffuser gives Cantidad 6, while Cantidad_Por_Dif keeps 2.
            Cantidad = Cantidad0 * Cantidad_Por_Dif0
            COD = COD0
            DESC1 = DESC10
            DESC2 = DESC20
            Tipo = Tipo0
            ' PU is a String, so the Single is converted to text under the thread culture. The
            ' default -1 becomes "-1".
            PU = PU0
            Cantidad_Por_Dif = Cantidad_Por_Dif0
        End Sub

        ''' <summary>
        ''' Every field is a number or a String, so the member-wise clone shares nothing that can be
        ''' changed in place.
        ''' </summary>
        Public Function Copia() As Estructura_Articulo_Daldera
            Return CType(MemberwiseClone(), Estructura_Articulo_Daldera)
        End Function
    End Class

    ''' <summary>
    ''' The user's supply choices for a room: nominal size, selected options, article list, diffuser
    ''' grid counts and spacings, and orientations.
    ''' </summary>
    <Serializable()>
    Public Class Estructura_Parametros_Impulsion

        ''' <summary>
        ''' The copy is shallow for the selected options and the articles. ListaArticulos is a new
        ''' list, but each Estructura_Articulo_Daldera and each selected compuerta, plenum, filter
        ''' or accessory is shared with the source.
        ''' </summary>
        Public Sub New(Optional ByVal Estructura_A_Copiar As Estructura_Parametros_Impulsion = Nothing)

            ' The three If blocks test the same condition, so each field group is either all
            ' defaults or all copied.
            If Estructura_A_Copiar Is Nothing Then
                Longitud_Nominal = 0
                Altura_Nominal = 0
                Index_Seleccionado = 0
                Compuerta_Seleccionada = Nothing
                Plenum_Seleccionado = Nothing
                Filtro_Seleccionado = Nothing
                Acc_Seleccionado = Nothing
                ListaArticulos = New List(Of Estructura_Articulo_Daldera)
                Articulo_Daldera_Definido = False
            Else
                With Estructura_A_Copiar
                    Longitud_Nominal = .Longitud_Nominal
                    Altura_Nominal = .Altura_Nominal
                    Index_Seleccionado = .Index_Seleccionado
                    Compuerta_Seleccionada = .Compuerta_Seleccionada
                    Plenum_Seleccionado = .Plenum_Seleccionado
                    Filtro_Seleccionado = .Filtro_Seleccionado
                    Acc_Seleccionado = .Acc_Seleccionado
                    ListaArticulos = New List(Of Estructura_Articulo_Daldera)
                    For Each Articulo In .ListaArticulos
                        ListaArticulos.Add(Articulo)
                    Next
                    Articulo_Daldera_Definido = .Articulo_Daldera_Definido
                End With
            End If

            ' Without a source, the room starts with one diffuser in a 1 by 1 grid, K1 correction
            ' factor 1, and all A and B values and angles at 0.
            If Estructura_A_Copiar Is Nothing Then
                Orientacion_General = 0
                H_Dif = 0
                Factor_Correccion_K1 = 1

                Angulo_instalacion = 0
                N_ColumnaX = 1
                N_LineaY = 1
                A_ColumnaX = 0
                B_ColumnaX = 0
                A_LineaY = 0
                B_LineaY = 0
                N_Difusores_Impulsion = 1
            Else
                With Estructura_A_Copiar
                    Orientacion_General = .Orientacion_General
                    H_Dif = .H_Dif
                    Factor_Correccion_K1 = .Factor_Correccion_K1
                    Angulo_instalacion = .Angulo_instalacion
                    N_ColumnaX = .N_ColumnaX
                    A_ColumnaX = .A_ColumnaX
                    B_ColumnaX = .B_ColumnaX
                    N_LineaY = .N_LineaY
                    A_LineaY = .A_LineaY
                    B_LineaY = .B_LineaY
                    N_Difusores_Impulsion = .N_Difusores_Impulsion
                End With
            End If

            ' Without a source, Configuracion starts at 1 and no diffuser is marked as selected.
            If Estructura_A_Copiar Is Nothing Then
                Orientacion_Horizontal = 0
                Orientacion_Horizontal_Verano = 0
                Orientacion_Vertical = 0
                Configuracion = 1
                Difusor_Seleccionado = False
            Else
                With Estructura_A_Copiar
                    Orientacion_Horizontal = .Orientacion_Horizontal
                    Orientacion_Horizontal_Verano = .Orientacion_Horizontal_Verano
                    Orientacion_Vertical = .Orientacion_Vertical
                    Configuracion = .Configuracion
                    Difusor_Seleccionado = .Difusor_Seleccionado
                End With
            End If

        End Sub

        Public Longitud_Nominal As Integer
        Public Altura_Nominal As Integer
        Public Index_Seleccionado As Integer
        Public Compuerta_Seleccionada As Estructura_Compuerta
        Public Plenum_Seleccionado As Estructura_Plenum
        Public Filtro_Seleccionado As Estructura_Filtro
        Public Acc_Seleccionado As Estructura_Acc
        Public ListaArticulos As List(Of Estructura_Articulo_Daldera)
        Public Articulo_Daldera_Definido As Boolean
        Public Orientacion_General As Integer
        Public H_Dif As Single
        Public Factor_Correccion_K1 As Single

        Public Angulo_instalacion As Integer
        Public N_ColumnaX As Integer
        Public A_ColumnaX As Single
        Public B_ColumnaX As Single
        Public N_LineaY As Integer
        Public A_LineaY As Single
        Public B_LineaY As Single
        Public N_Difusores_Impulsion As Integer


        Public Orientacion_Horizontal As Single
        Public Orientacion_Horizontal_Verano As Single
        Public Orientacion_Vertical As Single
        Public Configuracion As Integer
        Public Difusor_Seleccionado As Boolean

    End Class

    ''' <summary>
    ''' Computed supply results for a room. Array quantities hold three values each, and Lw_dB and
    ''' Lp_dB hold eight rows of three.
    ''' </summary>
    <Serializable()>
    Public Class Estructura_Resultados_Impulsion


        Public Sub New(Optional ByVal Estructura_A_Copiar As Estructura_Resultados_Impulsion = Nothing)
            ' The array fields already exist from their declarations before the constructor body
            ' runs, so the default branch only has to set the scalars.
            If Estructura_A_Copiar Is Nothing Then
                Longitud_Exterior_mm = 0
                Altura_Exterior_mm = 0
                ' Factor_Impulsion starts at 1 and NRMIN at 15. The other scalars start at 0 and
                ' Efecto_Coanda at False.
                Factor_Impulsion = 1

                ArMax = 0
                QporDif = 0
                Ak = 0
                Hk = 0
                Vk = 0
                dP.Initialize()
                Lw_dB.Initialize()
                Lp_dB.Initialize()
                Lw_NR.Initialize()
                Lp_NR.Initialize()
                Lw_dBA_Total.Initialize()
                Lp_dBA_Total.Initialize()
                Lw_dB_Total.Initialize()
                Lp_dB_Total.Initialize()
                Efecto_Coanda = False
                Vel_res = 0
                Vel_max = 0
                Delta_Tx = 0
                Qx = 0
                NRMIN = 15
            Else

                With Estructura_A_Copiar
                    Longitud_Exterior_mm = .Longitud_Exterior_mm
                    Altura_Exterior_mm = .Altura_Exterior_mm

                    Factor_Impulsion = .Factor_Impulsion
                    ArMax = .ArMax
                    QporDif = .QporDif
                    Ak = .Ak
                    Hk = .Hk
                    Vk = .Vk
                    ' New arrays are built and filled element by element, so the copy shares no
                    ' array with its source. The loops read indexes 0 to 2 of each source array,
                    ' and 0 to 7 by 0 to 2 of Lw_dB and Lp_dB.
                    Dim dP_ As Single() = New Single(2) {}
                    Dim Lw_NR_ As Single() = New Single(2) {}
                    Dim Lp_NR_ As Single() = New Single(2) {}
                    Dim Lw_dBA_Total_ As Single() = New Single(2) {}
                    Dim Lp_dBA_Total_ As Single() = New Single(2) {}
                    Dim Lw_dB_Total_ As Single() = New Single(2) {}
                    Dim Lp_dB_Total_ As Single() = New Single(2) {}
                    For i = 0 To 2
                        dP_(i) = .dP(i)
                        Lw_NR_(i) = .Lw_NR(i)
                        Lp_NR_(i) = .Lp_NR(i)
                        Lw_dBA_Total_(i) = .Lw_dBA_Total(i)
                        Lp_dBA_Total_(i) = .Lp_dBA_Total(i)
                        Lw_dB_Total_(i) = .Lw_dB_Total(i)
                        Lp_dB_Total_(i) = .Lp_dB_Total(i)
                    Next
                    dP = dP_
                    Lw_NR = Lw_NR_
                    Lp_NR = Lp_NR_
                    Lw_dBA_Total = Lw_dBA_Total_
                    Lp_dBA_Total = Lp_dBA_Total_
                    Lw_dB_Total = Lw_dB_Total_
                    Lp_dB_Total = Lp_dB_Total_
                    Dim Lw_dB_ As Single(,) = New Single(7, 2) {}
                    Dim Lp_dB_ As Single(,) = New Single(7, 2) {}
                    For i = 0 To 7
                        For j = 0 To 2
                            Lw_dB_(i, j) = .Lw_dB(i, j)
                            Lp_dB_(i, j) = .Lp_dB(i, j)
                        Next
                    Next
                    Lw_dB = Lw_dB_
                    Lp_dB = Lp_dB_
                    Efecto_Coanda = .Efecto_Coanda
                    Vel_res = .Vel_res
                    Vel_max = .Vel_max
                    Delta_Tx = .Delta_Tx
                    Qx = .Qx
                    NRMIN = .NRMIN
                End With
            End If
        End Sub

        Public Longitud_Exterior_mm As Single
        Public Altura_Exterior_mm As Single

        Public Factor_Impulsion As Single
        Public ArMax As Single
        Public QporDif As Single
        Public dP(2) As Single
        Public Ak As Single
        Public Hk As Single
        Public Vk As Single
        Public Lw_dB(7, 2) As Single
        Public Lp_dB(7, 2) As Single
        Public Lw_NR(2) As Single
        Public Lp_NR(2) As Single

        Public Lw_dBA_Total(2) As Single
        Public Lp_dBA_Total(2) As Single
        Public Lw_dB_Total(2) As Single
        Public Lp_dB_Total(2) As Single


        Public Efecto_Coanda As Boolean
        Public Vel_res As Single
        Public Vel_max As Single
        Public Delta_Tx As Single
        Public Qx As Single
        ''' <summary>
        ''' Each of these is a 2 by 2 by 2 array, with every dimension indexed 0 to 1.
        ''' </summary>
        Public X_max(1, 1, 1) As Single
        Public Y_max(1, 1, 1) As Single
        Public Z_max(1, 1, 1) As Single
        Public NRMIN As Single
    End Class

    ''' <summary>
    ''' One diffuser of a room, placed by grid column and row, with coordinates X_D, Y_D and Z_D, an
    ''' orientation and flags.
    ''' </summary>
    <Serializable()>
    Public Class Estructure_Difusor

        Public Sub New(Optional ByVal Difusor_A_Copiar As Estructure_Difusor = Nothing)
            If Difusor_A_Copiar Is Nothing Then
                ' The defaults put the diffuser at column 1, row 1, the cell that DifusorColFil(1,
                ' 1) finds and that a new room's Difusor_Vista points to.
                ColumnaX = 1
                LineaY = 1
                X_D = 0
                Y_D = 0
                Z_D = 0
                OrientacionDif = 0
                Direcciones_Activas = -1
                Seleccionado = False
                Flujo_TurbulentoActivado = False
                Factor_Vias = 0
                K_Dif = 0

            Else
                ' Every field is a value type, so this field-by-field copy is fully independent of
                ' the source.
                With Difusor_A_Copiar
                    ColumnaX = .ColumnaX
                    LineaY = .LineaY
                    X_D = .X_D
                    Y_D = .Y_D
                    Z_D = .Z_D
                    OrientacionDif = .OrientacionDif
                    Direcciones_Activas = .Direcciones_Activas
                    Seleccionado = .Seleccionado
                    Flujo_TurbulentoActivado = .Flujo_TurbulentoActivado
                    Factor_Vias = .Factor_Vias
                    K_Dif = .K_Dif
                End With
            End If
        End Sub

        Public ColumnaX As Integer
        Public LineaY As Integer


        Public X_D As Single
        Public Y_D As Single
        Public Z_D As Single

        Public OrientacionDif As Integer 'Primer cuadrante 0. Siguientes en sentido antihorario
        Public Direcciones_Activas As Integer
        Public Factor_Vias As Decimal

        Public Seleccionado As Boolean
        Public Flujo_TurbulentoActivado As Boolean

        Public K_Dif As Single
    End Class


    ''' <summary>
    ''' Holds one vena's arrays and scalars as passed in by the caller, plus counters that start
    ''' fresh. Unlike the classes around it, it carries no Serializable attribute.
    ''' </summary>
    Public Class VenaDif

        Public Sub New(ByVal V0() As Single, ByVal T0() As Single, ByVal Q0() As Single, ByVal Vx0 As Single, ByVal Vy0 As Single, ByVal Vz0 As Single, ByVal Vt0 As Single, ByVal Vmax0 As Single, _
                       ByVal Xa0 As Single, ByVal X0() As Single, ByVal Y0() As Single, ByVal Z0() As Single, ByVal Angulo_Orientacion_Vena0() As Single, ByVal Ar0_0 As Single, ByVal D0_0 As Single, _
                       ByVal Vena_Adherente0 As Boolean, ByVal Abertura_Vertical_0() As Single, ByVal Abertura_Horizontal_0() As Single, ByVal Angulo_Abertura_Vertical_0 As Single, _
                       ByVal Angulo_Abertura_Horizontal_0 As Single, ByVal Recorrido0 As Single, ByVal Iteraciones0 As Integer, ByVal Xmax0 As Single, ByVal Ymax0 As Single, ByVal Zmax0 As Single, _
                       ByVal N_choque_Pared0 As Integer, ByVal Choque_Otra_Vena0 As Boolean, ByVal Distancia_Choque_Vena0 As Single, ByVal Recorrido_En_Choque_Vena0 As Single, ByVal Velocidad_En_Choque_Vena0 As Single, _
                       ByVal Vt_Alcanzado0 As Boolean, ByVal Ak_Vena0 As Single, ByVal Hk_Vena0 As Single)
            ' Array arguments are stored by reference, not copied. The caller and this object
            ' share V, T, Q, X, Y, Z, Angulo_Orientacion_Vena, Abertura_Vertical and
            ' Abertura_Horizontal, so a caller that needs an independent vena must pass new
            ' arrays.
            V = V0
            T = T0
            Q = Q0
            Vx = Vx0
            Vy = Vy0
            Vz = Vz0
            Vt = Vt0
            Vmax = Vmax0
            Xa = Xa0
            X = X0
            Y = Y0
            Z = Z0
            Angulo_Orientacion_Vena = Angulo_Orientacion_Vena0
            Abertura_Vertical = Abertura_Vertical_0
            Abertura_Horizontal = Abertura_Horizontal_0
            Ar0 = Ar0_0
            D0 = D0_0
            Vena_Adherente = Vena_Adherente0
            Angulo_Abertura_Vertical = Angulo_Abertura_Vertical_0
            Angulo_Abertura_Horizontal = Angulo_Abertura_Horizontal_0
            Recorrido = Recorrido0
            Iteraciones = Iteraciones0
            Xmax = Xmax0
            Ymax = Ymax0
            Zmax = Zmax0
            N_choque_Pared = N_choque_Pared0
            Choque_Otra_Vena = Choque_Otra_Vena0
            Distancia_Choque_Vena = Distancia_Choque_Vena0
            Velocidad_En_Choque_Vena = Velocidad_En_Choque_Vena0
            Recorrido_En_Choque_Vena = Recorrido_En_Choque_Vena0
            Vt_Alcanzado = Vt_Alcanzado0

            'Don´t copy:
            Dentro = False
            Iteracion_dentro = 0
            Iteracion_Choque = 0
            Ultima_Pared_Chocada = 0
            ' Ak_Vena and Hk_Vena are taken from the arguments. Vres and DTx are not set by this
            ' constructor and start at 0.
            Ak_Vena = Ak_Vena0
            Hk_Vena = Hk_Vena0


        End Sub


        Public V() As Single
        Public T() As Single
        Public Q() As Single
        Public Vx As Single
        Public Vy As Single
        Public Vz As Single
        Public Recorrido As Single
        Public Vt As Single
        Public Vmax As Single
        Public Vres As Single
        Public Xmax As Single
        Public Ymax As Single
        Public Zmax As Single
        Public Xa As Single
        Public N_choque_Pared As Integer
        Public Choque_Otra_Vena As Boolean
        Public Vt_Alcanzado As Boolean
        Public Distancia_Choque_Vena As Single
        Public Velocidad_En_Choque_Vena As Single
        Public Recorrido_En_Choque_Vena As Single
        Public Ak_Vena As Single
        Public Hk_Vena As Single

        Public X() As Single
        Public Y() As Single
        Public Z() As Single
        Public Angulo_Orientacion_Vena() As Single
        Public Abertura_Vertical() As Single
        Public Abertura_Horizontal() As Single
        Public Angulo_Abertura_Vertical As Single
        Public Angulo_Abertura_Horizontal As Single
        Public Ar0 As Single
        Public D0 As Single
        Public DTx As Single
        Public Vena_Adherente As Boolean
        Public Iteraciones As Integer

        'Propiedades no clonables
        Public Iteracion_dentro As Integer
        Public Iteracion_Choque As Integer
        Public Ultima_Pared_Chocada As Integer
        Public Dentro As Boolean

    End Class


#End Region

#Region "Estructuras Retorno"

    ''' <summary>
    ''' Catalogue data for a return diffuser, loaded from Tabla_Retorno by Id in the same way as the
    ''' supply template, but with its own column layout and single-value coefficients.
    ''' </summary>
    <Serializable()>
    Public Class Estructura_Plantilla_Retorno

        ''' <summary>
        ''' Follows the same steps as the supply constructor: set the comma culture, read one row by
        ''' Id, convert the cells by position, then fill the option lists through
        ''' Colectar_Accesorios_Y_Opciones. With no matching row the fields keep their defaults and
        ''' the four lists end up empty.
        ''' </summary>
        Public Sub New(ByVal Id_difusor0 As Integer)
            Dim ConsultaK As System.Data.OleDb.OleDbDataAdapter
            Dim fila_K As System.Data.DataRow
            Dim Colectar_K As String


            Dim currentCulture As System.Globalization.CultureInfo
            Dim separadorDecimal As String = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
            Dim separadorMiles As String = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator

            ' Cambiar temporalmente al separador hispano.
            currentCulture = New System.Globalization.CultureInfo(Globalization.CultureInfo.CurrentCulture.Name)
            ' Same temporary separators as the supply template, so the cells below parse with a
            ' comma decimal.
            currentCulture.NumberFormat.NumberDecimalSeparator = ","
            currentCulture.NumberFormat.NumberGroupSeparator = "."
            System.Threading.Thread.CurrentThread.CurrentCulture = currentCulture
            Try

            Id_Difusor_Retorno = Id_difusor0
            Dim T_K_Impulsion_Variables As New DataTable
            Dim ConsultaOpcionesCompuerta As String = ""
            Dim ConsultaOpcionesPlenum As String = ""
            Dim ConsultaOpcionesFiltro As String = ""
            Dim ConsultaOpcionesAcc As String = ""

            Colectar_K = "SELECT * FROM " & Tabla_Retorno & " where Id =" & Id_Difusor_Retorno
            T_K_Impulsion_Variables.Clear()
            dBConnection.Open()
            ConsultaK = New System.Data.OleDb.OleDbDataAdapter(Colectar_K, dBConnection)
            ConsultaK.Fill(T_K_Impulsion_Variables)

            dBConnection.Close()

            For Each fila_K In T_K_Impulsion_Variables.Rows

                Tipo_Difusion_Retorno = fila_K(1).ToString
                ' Columns 2 to 5, 6 to 9 and 10 to 13 give the four family, series and model
                ' texts.
                For i = 0 To 3
                    Familia_Retorno(i) = fila_K(i + 2)
                    Serie_Retorno(i) = fila_K(i + 6)
                    Modelo_Retorno(i) = fila_K(i + 10)
                Next

                Referencia_retorno = fila_K(14).ToString
                Forma_Retorno = fila_K(15).ToString

                Longitud_Lista_Retorno = fila_K(16).ToString
                Longitud_Max_Retorno = fila_K(17).ToString
                Longitud_Min_Retorno = fila_K(18).ToString
                Longitud_Paso_Retorno = fila_K(19).ToString
                Longitud_Nominal_Real_A_Retorno = fila_K(20).ToString
                Longitud_Nominal_Real_B_Retorno = fila_K(21).ToString
                For i = 0 To 3
                    Longitud_Texto_Retorno(i) = fila_K(22 + i).ToString
                Next
                Longitud_Unidad_Retorno = fila_K(26).ToString

                Altura_Desactivada_Retorno = fila_K(27).ToString
                Altura_Lista_Retorno = fila_K(28).ToString
                Altura_Max_Retorno = fila_K(29).ToString
                Altura_Min_Retorno = fila_K(30).ToString
                Altura_Paso_Retorno = fila_K(31).ToString
                Altura_Nominal_Real_A_Retorno = fila_K(32).ToString
                Altura_Nominal_Real_B_Retorno = fila_K(33).ToString

                For i = 0 To 3
                    Altura_Texto_Retorno(i) = fila_K(34 + i).ToString
                Next
                Altura_Unidad_Retorno = fila_K(38).ToString

                Ak_Variables_Retorno = fila_K(39).ToString
                Ak_Longitud_A_Retorno = fila_K(40).ToString
                Ak_Longitud_B_Retorno = fila_K(41).ToString
                Ak_Altura_A_Retorno = fila_K(42).ToString
                Ak_Altura_B_Retorno = fila_K(43).ToString
                Dim HayAk As Boolean = Ak_Variables_Retorno = "Lista altura" Or Ak_Variables_Retorno = "Lista longitud y altura" Or Ak_Variables_Retorno = "Lista longitud"
                ' The Ak list is parsed exactly as in the supply template, from column 44 and for
                ' the same three list modes.
                If Not (fila_K(44) Is DBNull.Value) And HayAk Then
                    Dim V As String = fila_K(44).ToString
                    Dim VLong As Integer = V.Length

                    Dim Caracter As String = ""
                    Dim Numerico As String = ""
                    Dim Contar_Barras As Integer = 0

                    For ID_Caracter = 0 To VLong - 1
                        Caracter = V(ID_Caracter)
                        If Caracter = "/" Then
                            Contar_Barras = Contar_Barras + 1
                        End If
                    Next

                    ReDim Ak_Lista_Retorno(Contar_Barras)
                    Contar_Barras = 0

                    For ID_Caracter = 0 To VLong - 1
                        Caracter = V(ID_Caracter)
                        If Not Caracter = "/" Then
                            Numerico += Caracter
                        Else
                            Ak_Lista_Retorno(Contar_Barras) = Numerico
                            Numerico = ""
                            Contar_Barras = Contar_Barras + 1
                        End If
                    Next

                    Ak_Lista_Retorno(Contar_Barras) = Numerico

                End If
                ' The pressure and sound coefficients here are single values converted from text,
                ' not the lists the supply template builds.
                K_dP_Retorno = fila_K(45).ToString
                Sonido_K1_Retorno = fila_K(46).ToString
                Sonido_K2_Retorno = fila_K(47).ToString
                Sonido_K3_Retorno = fila_K(48).ToString

                Sonido_Q_Retorno = fila_K(49).ToString
                ' Paths are built as in the supply template: photos and drawings under
                ' Familia_Retorno(0) with ".bmp" added, the rest with only a folder prefix.
                If Not fila_K(51) Is DBNull.Value Then
                    Ruta_Foto_Retorno = Extraer_Lista(CStr(fila_K(51)), "/")
                    For O = 0 To Ruta_Foto_Retorno.Count - 1
                        Ruta_Foto_Retorno(O) = "\Fotos\" & Familia_Retorno(0) & "\" & Ruta_Foto_Retorno(O) & ".bmp"
                    Next
                End If


                If Not fila_K(52) Is DBNull.Value Then
                    Ruta_Plano_Retorno = Extraer_Lista(CStr(fila_K(52)), "/")
                    For O = 0 To Ruta_Plano_Retorno.Count - 1
                        Ruta_Plano_Retorno(O) = "\Planos\" & Familia_Retorno(0) & "\" & Ruta_Plano_Retorno(O) & ".bmp"
                    Next
                End If

                If Not fila_K(53) Is DBNull.Value Then
                    Ruta_Video_Retorno = Extraer_Lista(CStr(fila_K(53)), "/")
                    For O = 0 To Ruta_Video_Retorno.Count - 1
                        Ruta_Video_Retorno(O) = "\Videos\" & Ruta_Video_Retorno(O)
                    Next
                End If

                If Not fila_K(54) Is DBNull.Value Then
                    Ruta_Fichas_Producto = Extraer_Lista(CStr(fila_K(54)), "/")
                    For O = 0 To Ruta_Fichas_Producto.Count - 1
                        Ruta_Fichas_Producto(O) = "\Fichas\" & Ruta_Fichas_Producto(O)
                    Next
                End If
                ' Only a null column 55 makes Ruta_Fichas_Producto_Daldera share the
                ' Ruta_Fichas_Producto list. An empty but non-null cell still goes through
                ' Extraer_Lista and gives one path, "\FichasDaldera\".
                If Not fila_K(55) Is DBNull.Value Then
                    ' Under the DBNull test, a present cell is split and prefixed. Only the null
                    ' case shares the list, as the comment above says.
                    Ruta_Fichas_Producto_Daldera = Extraer_Lista(CStr(fila_K(55)), "/")
                    For O = 0 To Ruta_Fichas_Producto_Daldera.Count - 1
                        Ruta_Fichas_Producto_Daldera(O) = "\FichasDaldera\" & Ruta_Fichas_Producto_Daldera(O)
                    Next
                Else
                    Ruta_Fichas_Producto_Daldera = Ruta_Fichas_Producto
                End If
                If Not fila_K(56) Is DBNull.Value Then
                    Ruta_Revit = Extraer_Lista(CStr(fila_K(56)), "/")
                    For O = 0 To Ruta_Revit.Count - 1
                        Ruta_Revit(O) = "\Revit\" & Ruta_Revit(O)
                    Next
                End If
                ' Option id texts come from columns 58 to 61. A null column leaves an empty text
                ' and so an empty list.
                If Not fila_K(58) Is DBNull.Value Then ConsultaOpcionesCompuerta = fila_K(58).ToString
                If Not fila_K(59) Is DBNull.Value Then ConsultaOpcionesPlenum = fila_K(59).ToString
                If Not fila_K(60) Is DBNull.Value Then ConsultaOpcionesFiltro = fila_K(60).ToString
                If Not fila_K(61) Is DBNull.Value Then ConsultaOpcionesAcc = fila_K(61).ToString
                Referencia_retorno_Daldera = fila_K(62).ToString 'Daldera
                ' A null column 63 makes the diffuser its own tariff id.
                Id_Tarifa_Retorno = IIf(Not fila_K(63) Is DBNull.Value, fila_K(63).ToString, Id_difusor0) 'Id_Tarifa


                'Condiciones especiales

                Condicion_A = 1000
                ' Condicion_A and Condicion_B start at 1000 and 0, and are replaced when columns
                ' 64 and 65 hold values.
                Condicion_B = 0
                If Not fila_K(64) Is DBNull.Value Then Condicion_A = CSng(fila_K(64).ToString)
                If Not fila_K(65) Is DBNull.Value Then Condicion_B = CSng(fila_K(65).ToString)
                ' Sonido_Desactivado stays False unless column 68 holds a value.
                If Not fila_K(68) Is DBNull.Value Then Sonido_Desactivado = CBool(fila_K(68).ToString)
                ' Only a null column 70 falls back to sharing the Ruta_Fichas_Producto list. The
                ' supply template also falls back on empty text.
                If Not fila_K(70) Is DBNull.Value Then
                    Ruta_Fichas_Producto_FG = Extraer_Lista(CStr(fila_K(70)), "/")
                    For O = 0 To Ruta_Fichas_Producto_FG.Count - 1
                        Ruta_Fichas_Producto_FG(O) = "\FichasFG\" & Ruta_Fichas_Producto_FG(O)
                    Next
                Else
                    Ruta_Fichas_Producto_FG = Ruta_Fichas_Producto
                End If

            Next

            ' Created after the row loop, as in the supply template, so the lists exist even
            ' without a row.
            Lista_Compuerta = New List(Of Estructura_Compuerta)
            Lista_Plenum = New List(Of Estructura_Plenum)
            Lista_Filtro = New List(Of Estructura_Filtro)
            Lista_Acc = New List(Of Estructura_Acc)

            Colectar_Accesorios_Y_Opciones(ConsultaOpcionesCompuerta, ConsultaOpcionesPlenum, ConsultaOpcionesFiltro, ConsultaOpcionesAcc, Lista_Compuerta, Lista_Plenum, Lista_Filtro, Lista_Acc)

            Finally
            ' The same restore as the supply template: the saved separators go back on the clone,
            ' which stays the thread culture.
            currentCulture.NumberFormat.NumberDecimalSeparator = separadorDecimal
            currentCulture.NumberFormat.NumberGroupSeparator = separadorMiles
            System.Threading.Thread.CurrentThread.CurrentCulture = currentCulture
            End Try


        End Sub

        Public Q_Retorno As Single
        Public Id_Difusor_Retorno As Integer
        Public Id_Tarifa_Retorno As Integer
        Public Tipo_Difusion_Retorno As String

        Public Familia_Retorno(3) As String
        Public Serie_Retorno(3) As String
        Public Modelo_Retorno(3) As String
        Public Longitud_Nominal_Retorno As Integer
        Public Altura_Nominal_Retorno As Integer
        Public Compuerta_Retorno As String
        Public HayCompuerta_Retorno As Boolean = False

        Public Numero_Difusores_Retorno As Integer
        Public Forma_Retorno As String

        Public Referencia_retorno As String
        Public Referencia_retorno_Daldera As String 'Daldera

        Public K_dP_Compuerta_Retorno(2) As Single
        Public K_Ac_Compuerta_Retorno(2) As Single

        Public Longitud_Lista_Retorno As String
        Public Longitud_Max_Retorno As Single
        Public Longitud_Min_Retorno As Single
        Public Longitud_Paso_Retorno As Single
        Public Longitud_Nominal_Real_A_Retorno As Single
        Public Longitud_Nominal_Real_B_Retorno As Single
        Public Longitud_Unidad_Retorno As String
        Public Longitud_Texto_Retorno(3) As String



        Public Altura_Desactivada_Retorno As Boolean
        Public Altura_Lista_Retorno As String
        Public Altura_Max_Retorno As Single
        Public Altura_Min_Retorno As Single
        Public Altura_Paso_Retorno As Single
        Public Altura_Nominal_Real_A_Retorno As Single
        Public Altura_Nominal_Real_B_Retorno As Single
        Public Altura_Unidad_Retorno As String
        Public Altura_Texto_Retorno(3) As String

        Public Ak_Variables_Retorno As String
        Public Ak_Longitud_A_Retorno As Single
        Public Ak_Longitud_B_Retorno As Single
        Public Ak_Altura_A_Retorno As Single
        Public Ak_Altura_B_Retorno As Single
        Public Ak_Lista_Retorno() As Single

        Public K_dP_Retorno As Single
        Public Sonido_K1_Retorno As Single
        Public Sonido_K2_Retorno As Single
        Public Sonido_K3_Retorno As Single
        Public Sonido_Q_Retorno As Single

        Public KdPFiltro(3) As Single
        Public Filtro_Activado As Boolean
        Public Ruta_Foto_Retorno As List(Of String)
        Public Ruta_Plano_Retorno As List(Of String)
        Public Ruta_Video_Retorno As List(Of String)
        Public Ruta_Revit_Retorno As List(Of String)
        Public Ruta_Fichas_Producto As List(Of String)
        Public Ruta_Fichas_Producto_Daldera As List(Of String)
        Public Ruta_Revit As List(Of String)

        'Opciones
        Public Lista_Compuerta As List(Of Estructura_Compuerta)
        Public Lista_Plenum As List(Of Estructura_Plenum)
        Public Lista_Filtro As List(Of Estructura_Filtro)
        Public Lista_Acc As List(Of Estructura_Acc)


        ''''caudales dinámicos''''

        Public Condicion_A As Single
        Public Condicion_B As Single
        Public Sonido_Desactivado As Boolean
        Public Activado_FG As Boolean
        Public Ruta_Fichas_Producto_FG As List(Of String)

    End Class

    ''' <summary>
    ''' The user's return choices for a room. The copy shares the selected option objects and
    ''' article objects with its source, but gets a new ListaArticulos list.
    ''' </summary>
    <Serializable()>
    Public Class Estructura_Parametros_Retorno

        Public Sub New(Optional ByVal Estructura_A_Copiar As Estructura_Parametros_Retorno = Nothing)
            If Estructura_A_Copiar Is Nothing Then
                Altura_Retorno = 0
                FiltroSeleccionado = 0
                ' By default there is one return diffuser, with no size, no filter index and no
                ' selected options.
                Numero_Difusores_Retorno = 1
                Longitud_Nominal_Retorno = 0
                Altura_Nominal_Retorno = 0
                Compuerta_Seleccionada = Nothing
                Plenum_Seleccionado = Nothing
                Filtro_Seleccionado = Nothing
                Acc_Seleccionado = Nothing
                ListaArticulos = New List(Of Estructura_Articulo_Daldera)
                Articulo_Daldera_Definido = False
            Else
                With Estructura_A_Copiar
                    Altura_Retorno = .Altura_Retorno
                    FiltroSeleccionado = .FiltroSeleccionado
                    Numero_Difusores_Retorno = .Numero_Difusores_Retorno
                    Longitud_Nominal_Retorno = .Longitud_Nominal_Retorno
                    Altura_Nominal_Retorno = .Altura_Nominal_Retorno
                    Compuerta_Seleccionada = .Compuerta_Seleccionada
                    Plenum_Seleccionado = .Plenum_Seleccionado
                    Filtro_Seleccionado = .Filtro_Seleccionado
                    Acc_Seleccionado = .Acc_Seleccionado
                    ListaArticulos = New List(Of Estructura_Articulo_Daldera)
                    For Each Articulo In .ListaArticulos
                        ListaArticulos.Add(Articulo)
                    Next
                    Articulo_Daldera_Definido = .Articulo_Daldera_Definido
                End With
            End If
        End Sub

        Public Altura_Retorno As Single
        Public FiltroSeleccionado As Integer
        Public Numero_Difusores_Retorno As Integer
        Public Longitud_Nominal_Retorno As Integer
        Public Altura_Nominal_Retorno As Integer
        Public Compuerta_Seleccionada As Estructura_Compuerta
        Public Plenum_Seleccionado As Estructura_Plenum
        Public Filtro_Seleccionado As Estructura_Filtro
        Public Acc_Seleccionado As Estructura_Acc
        Public ListaArticulos As List(Of Estructura_Articulo_Daldera)
        Public Articulo_Daldera_Definido As Boolean

    End Class

    ''' <summary>
    ''' Computed return results, with three values for each array quantity.
    ''' </summary>
    <Serializable()>
    Public Class Estructura_Resultados_Retorno

        Public Sub New(Optional ByVal Estructura_A_Copiar As Estructura_Resultados_Retorno = Nothing)
            If Estructura_A_Copiar Is Nothing Then
                Altura_Exterior_mm_Retorno = 0
                Longitud_Exterior_mm_Retorno = 0

                QporDif_Retorno = 0
                ' Each array field is replaced with a fresh array of three zeros.
                Dim d As Single() = New Single(2) {}
                d.Initialize()
                dP_Retorno = d
                Ak_Retorno = 0
                Vk_Retorno = 0
                Dim e As Single() = New Single(2) {}
                Dim l As Single() = New Single(2) {}
                e.Initialize()
                l.Initialize()
                Lw_dBA_Total_Retorno = e
                Lp_dBA_Retorno = l
                Dim Lw_NR_Retorno_ As Single() = New Single(2) {}
                Dim Lp_NR_Retorno_ As Single() = New Single(2) {}
                Lw_NR_Retorno_.Initialize()
                Lp_NR_Retorno_.Initialize()
                Lw_NR_Retorno = Lw_NR_Retorno_
                Lp_NR_Retorno = Lp_NR_Retorno_
            Else
                With Estructura_A_Copiar
                    Altura_Exterior_mm_Retorno = .Altura_Exterior_mm_Retorno
                    Longitud_Exterior_mm_Retorno = .Longitud_Exterior_mm_Retorno
                    QporDif_Retorno = .QporDif_Retorno
                    ' Element-by-element copies, so the copy owns its arrays. The source arrays
                    ' must have indexes 0 to 2.
                    Dim d As Single() = New Single(2) {}
                    For i = 0 To 2
                        d(i) = .dP_Retorno(i)
                    Next
                    dP_Retorno = d
                    Ak_Retorno = .Ak_Retorno
                    Vk_Retorno = .Vk_Retorno
                    Dim e As Single() = New Single(2) {}
                    Dim l As Single() = New Single(2) {}
                    For i = 0 To 2
                        e(i) = .Lw_dBA_Total_Retorno(i)
                        l(i) = .Lp_dBA_Retorno(i)
                    Next
                    Lw_dBA_Total_Retorno = e
                    Lp_dBA_Retorno = l
                    Dim Lw_NR_Retorno_ As Single() = New Single(2) {}
                    Dim Lp_NR_Retorno_ As Single() = New Single(2) {}
                    For i = 0 To 2
                        Lw_NR_Retorno_(i) = .Lw_NR_Retorno(i)
                        Lp_NR_Retorno_(i) = .Lp_NR_Retorno(i)
                    Next
                    Lw_NR_Retorno = Lw_NR_Retorno_
                    Lp_NR_Retorno = Lp_NR_Retorno_
                End With
            End If
        End Sub

        Public Altura_Exterior_mm_Retorno As Single
        Public Longitud_Exterior_mm_Retorno As Single
        Public QporDif_Retorno As Single
        Public dP_Retorno(2) As Single
        Public Ak_Retorno As Single
        Public Vk_Retorno As Single
        Public Lw_dBA_Total_Retorno(2) As Single
        Public Lp_dBA_Retorno(2) As Single
        Public Lw_NR_Retorno(2) As Single
        Public Lp_NR_Retorno(2) As Single

    End Class

#End Region

#Region "Estructura Local"

    <Serializable()>
    Public Class Estructura_Local

        Public Nombre_Local As String
        Public Id_Local As Integer
        Public Vista_En_Curso As Integer

        'INDICES
        Public Indice_Local As Integer


        'Principales
        Public IsoVelocidad As Single
        ''' <summary>
        ''' The three iso values and IsoSeleccionado get their defaults in the constructor and are
        ''' copied as plain values.
        ''' </summary>
        Public IsoTemperatura As Single
        Public IsoInduccion As Single
        Public IsoSeleccionado As Integer
        Public VisualizarFilas As Boolean

        Public NumeroFilaColumna As Integer
        ''' <summary>
        ''' A Point is a structure, so copies get their own value. It starts at (1, 1), the cell of
        ''' a default Estructure_Difusor.
        ''' </summary>
        Public Difusor_Vista As Point

        Public Indice_Absorpcion_Acustica As Integer
        Public Alfa_Acustica As Single 'Alfa 500
        Public Profundidad_Local As Single
        Public Altura_Local As Single
        Public Anchura_Local As Single
        Public Altura_Maxima_Zona_Ocupada As Single
        Public Altura_Minima_Zona_Ocupada As Single
        Public Distancia_Pared_Zona_Ocupada As Single
        Public Distancia_Ventana_Zona_Ocupada As Single

        Public Pared(4) As Boolean

        Public Condicion_VMax As Boolean
        Public Condicion_Presion_Sonora As Boolean

        Public Presion_Sonora_Max As Single
        Public Potencia_Sonora_Max As Single
        Public V_Res As Single
        Public V_Max As Single
        Public A_Acustica As Single
        Public Q_Total As Single
        Public Delta_T As Single
        Public Renovaciones_Hora As Single
        Public PotenciaKW As Single
        Public PotenciaWM2 As Integer

        Public Impulsion_Activa As Boolean
        Public Id_Difusor_Impulsion As Integer 'localizador de difusores
        Public Plantilla_Impulsion_Local As Estructura_Plantilla_Impulsion
        Public Parametros_Impulsion_Local As Estructura_Parametros_Impulsion
        Public Resultados_Impulsion_Local As Estructura_Resultados_Impulsion


        Public Difusores As List(Of Estructure_Difusor)

        Public EspecificacionImpulsion As String
        Public ReferenciaCompletaImpulsion As String

        Public Retorno_Activo As Boolean
        Public CaudalRetorno_Defecto As Boolean
        Public Id_Difusor_Retorno As Integer
        Public Q_Total_Retorno As Single


        Public Plantilla_Retorno_Local As Estructura_Plantilla_Retorno
        Public Parametros_Retorno_Local As Estructura_Parametros_Retorno
        Public Resultados_Retorno_Local As Estructura_Resultados_Retorno
        Public EspecificacionRetorno As String
        Public ReferenciaCompletaRetorno As String


        ''' <summary>
        ''' Each bitmap has a matching Ruta_ path, set at the end of the constructor from Id_Local.
        ''' </summary>
        Public BitMap_Geometria As Bitmap
        Public Ruta_Geometria As String
        Public BitMap_Geometria_Report As Bitmap
        Public Ruta_Geometria_Report As String

        'para informes
        Public BitMap_VenaY As Bitmap
        Public Ruta_VenaY As String
        Public BitMap_VenaZ As Bitmap
        Public Ruta_VenaZ As String
        Public BitMap_Espectro_Report_Extended As Bitmap
        Public Ruta_Espectro_Report_Extended As String
        Public BitMap_VenaY_Report As Bitmap
        Public Ruta_VenaY_Report As String
        Public BitMap_VenaZ_Report As Bitmap
        Public Ruta_VenaZ_Report As String
        Public BitMap_VenaY_Report_Extended As Bitmap
        Public Ruta_VenaY_Report_Extended As String
        Public BitMap_VenaZ_Report_Extended As Bitmap
        Public Ruta_VenaZ_Report_Extended As String

        ''' <summary>
        ''' Every construction, copies included, takes the next value of Proyecto.Indice_Locales_Creados,
        ''' as Estructura_Zona does, so the first room of a project gets Id 0 and ids are never reused.
        ''' A copy is deep: the parameters, results, diffusers, wall flags and bitmaps are new objects,
        ''' and only the supply and return templates (catalogue data) are shared. The temporary image
        ''' paths are built from Id_Local, so every room writes its own files.
        ''' </summary>
        Public Sub New(Optional ByVal Local_A_Copiar As Estructura_Local = Nothing)
            Id_Local = Proyecto.Indice_Locales_Creados
            Proyecto.Indice_Locales_Creados += 1
            Indice_Local = Id_Local

            If Local_A_Copiar Is Nothing Then
                ' The first room of a new project, with ValorIdioma 0, is named "Local_0".
                Nombre_Local = Local_Texto(ValorIdioma) & "_" & Id_Local
                Vista_En_Curso = 0

                ' Iso1 accepts 0.1 to 1 for velocity; the temperature takes the sign of Delta_T.
                IsoVelocidad = 0.25
                ' Presion_Sonora_Max 35, Potencia_Sonora_Max 40, V_Res 0.2 and V_Max 0.25 below
                ' are the starting limits a new room gets.
                IsoTemperatura = -1
                IsoInduccion = 2
                IsoSeleccionado = 0
                VisualizarFilas = True
                NumeroFilaColumna = 1
                Difusor_Vista = New Point(1, 1)

                ' Medium absorption, alfa 0.2.
                Indice_Absorpcion_Acustica = 2
                ' Default room size is 5 deep, 4 wide and 3 high, with an occupied zone between
                ' 0.1 and 1.8 in height.
                Alfa_Acustica = 0.2
                Profundidad_Local = 5
                Anchura_Local = 4
                Altura_Local = 3
                Altura_Maxima_Zona_Ocupada = 1.8
                Altura_Minima_Zona_Ocupada = 0.1
                Distancia_Pared_Zona_Ocupada = 0.5
                Distancia_Ventana_Zona_Ocupada = 1

                Condicion_VMax = True
                Condicion_Presion_Sonora = True
                Presion_Sonora_Max = 35
                Potencia_Sonora_Max = 40
                V_Res = 0.2
                V_Max = 0.25
                A_Acustica = 0
                ' Q_Total starts at 1000, and Q_Total_Retorno below starts equal to it.
                Q_Total = 1000
                Delta_T = -8
                Renovaciones_Hora = 0
                PotenciaKW = 0
                PotenciaWM2 = 0

                Impulsion_Activa = False
                Id_Difusor_Impulsion = 0
                Plantilla_Impulsion_Local = Nothing
                ' Passing Nothing selects the default branch of each constructor.
                Parametros_Impulsion_Local = New Estructura_Parametros_Impulsion(Nothing)
                Resultados_Impulsion_Local = New Estructura_Resultados_Impulsion(Nothing)
                ' Form_Impulsion adds the first diffuser when supply is activated.
                Difusores = New List(Of Estructure_Difusor)
                EspecificacionImpulsion = ""
                ReferenciaCompletaImpulsion = ""

                Retorno_Activo = False
                CaudalRetorno_Defecto = True
                Id_Difusor_Retorno = 0
                ' Q_Total_Retorno and Q_Total are separate Single fields, so later changes to
                ' Q_Total do not follow into the return flow.
                Q_Total_Retorno = Q_Total
                Plantilla_Retorno_Local = Nothing
                Parametros_Retorno_Local = New Estructura_Parametros_Retorno(Nothing)
                Resultados_Retorno_Local = New Estructura_Resultados_Retorno(Nothing)
                EspecificacionRetorno = ""
                ReferenciaCompletaRetorno = ""

                ' The screen bitmaps take the size of their boxes (Geometria_Planta_XY_PictureBox,
                ' Pb_Vena_Y and PB_Vena_Z); the report bitmaps are drawn larger.
                BitMap_Geometria = New Bitmap(217, 178)
                ' The report bitmaps are 800 by 600, and the screen bitmaps are smaller.
                BitMap_Geometria_Report = New Bitmap(800, 600)
                BitMap_VenaY = New Bitmap(312, 292)
                BitMap_VenaZ = New Bitmap(312, 296)
                BitMap_Espectro_Report_Extended = New Bitmap(800, 600)
                BitMap_VenaY_Report = New Bitmap(800, 600)
                BitMap_VenaZ_Report = New Bitmap(800, 600)
                BitMap_VenaY_Report_Extended = New Bitmap(800, 600)
                BitMap_VenaZ_Report_Extended = New Bitmap(800, 600)
            Else
                With Local_A_Copiar
                    ' The name is bumped until no room in Proyecto.Lista_Zonas uses it, as a zone copy
                    ' does with its own name.
                    Dim Nombre_Buscado As String = Asignar_Nombre(.Nombre_Local)
                    ' The loop ends as soon as one full scan of every zone finds no room with
                    ' Nombre_Buscado.
                    Dim Nombre_Repetido As Boolean = True
                    While Nombre_Repetido
                        Nombre_Repetido = False
                        For Each Zona_Existente In Proyecto.Lista_Zonas
                            For Each Local_Existente In Zona_Existente.Listado_Locales
                                If Local_Existente.Nombre_Local = Nombre_Buscado Then Nombre_Repetido = True
                            Next
                        Next
                        If Nombre_Repetido Then Nombre_Buscado = Asignar_Nombre(Nombre_Buscado)
                    End While
                    Nombre_Local = Nombre_Buscado
                    Vista_En_Curso = .Vista_En_Curso

                    IsoVelocidad = .IsoVelocidad
                    IsoTemperatura = .IsoTemperatura
                    IsoInduccion = .IsoInduccion
                    IsoSeleccionado = .IsoSeleccionado
                    VisualizarFilas = .VisualizarFilas
                    NumeroFilaColumna = .NumeroFilaColumna
                    ' Difusor_Vista is a Point, so this assignment copies the value rather than
                    ' sharing it.
                    Difusor_Vista = .Difusor_Vista

                    Indice_Absorpcion_Acustica = .Indice_Absorpcion_Acustica
                    Alfa_Acustica = .Alfa_Acustica
                    Profundidad_Local = .Profundidad_Local
                    Anchura_Local = .Anchura_Local
                    Altura_Local = .Altura_Local
                    Altura_Maxima_Zona_Ocupada = .Altura_Maxima_Zona_Ocupada
                    Altura_Minima_Zona_Ocupada = .Altura_Minima_Zona_Ocupada
                    Distancia_Pared_Zona_Ocupada = .Distancia_Pared_Zona_Ocupada
                    Distancia_Ventana_Zona_Ocupada = .Distancia_Ventana_Zona_Ocupada
                    ' Walls are numbered 1 to 4; slot 0 is not used.
                    For i = 1 To 4
                        ' Only slots 1 to 4 are copied, so slot 0 of a copy keeps its default
                        ' False.
                        Pared(i) = .Pared(i)
                    Next

                    Condicion_VMax = .Condicion_VMax
                    Condicion_Presion_Sonora = .Condicion_Presion_Sonora
                    Presion_Sonora_Max = .Presion_Sonora_Max
                    Potencia_Sonora_Max = .Potencia_Sonora_Max
                    V_Res = .V_Res
                    V_Max = .V_Max
                    A_Acustica = .A_Acustica
                    Q_Total = .Q_Total
                    Delta_T = .Delta_T
                    Renovaciones_Hora = .Renovaciones_Hora
                    PotenciaKW = .PotenciaKW
                    PotenciaWM2 = .PotenciaWM2

                    Impulsion_Activa = .Impulsion_Activa
                    Id_Difusor_Impulsion = .Id_Difusor_Impulsion
                    Plantilla_Impulsion_Local = .Plantilla_Impulsion_Local
                    Parametros_Impulsion_Local = New Estructura_Parametros_Impulsion(.Parametros_Impulsion_Local)
                    Resultados_Impulsion_Local = New Estructura_Resultados_Impulsion(.Resultados_Impulsion_Local)
                    Difusores = New List(Of Estructure_Difusor)
                    ' Each diffuser is copied through its copy constructor, so moving one in the
                    ' new room leaves the source room unchanged.
                    For Each Difusor In .Difusores
                        Difusores.Add(New Estructure_Difusor(Difusor))
                    Next
                    EspecificacionImpulsion = .EspecificacionImpulsion
                    ReferenciaCompletaImpulsion = .ReferenciaCompletaImpulsion

                    Retorno_Activo = .Retorno_Activo
                    CaudalRetorno_Defecto = .CaudalRetorno_Defecto
                    Id_Difusor_Retorno = .Id_Difusor_Retorno
                    Q_Total_Retorno = .Q_Total_Retorno
                    Plantilla_Retorno_Local = .Plantilla_Retorno_Local
                    Parametros_Retorno_Local = New Estructura_Parametros_Retorno(.Parametros_Retorno_Local)
                    Resultados_Retorno_Local = New Estructura_Resultados_Retorno(.Resultados_Retorno_Local)
                    EspecificacionRetorno = .EspecificacionRetorno
                    ReferenciaCompletaRetorno = .ReferenciaCompletaRetorno

                    ' Each bitmap is cloned, because the drawing routines draw into them in place.
                    BitMap_Geometria = New Bitmap(.BitMap_Geometria)
                    ' Each bitmap gets its own pixel data from the Bitmap(Image) constructor, with
                    ' the size of its source.
                    BitMap_Geometria_Report = New Bitmap(.BitMap_Geometria_Report)
                    BitMap_VenaY = New Bitmap(.BitMap_VenaY)
                    BitMap_VenaZ = New Bitmap(.BitMap_VenaZ)
                    BitMap_Espectro_Report_Extended = New Bitmap(.BitMap_Espectro_Report_Extended)
                    BitMap_VenaY_Report = New Bitmap(.BitMap_VenaY_Report)
                    BitMap_VenaZ_Report = New Bitmap(.BitMap_VenaZ_Report)
                    BitMap_VenaY_Report_Extended = New Bitmap(.BitMap_VenaY_Report_Extended)
                    BitMap_VenaZ_Report_Extended = New Bitmap(.BitMap_VenaZ_Report_Extended)
                End With
            End If

            ' The files go to the temporary folder that Principal creates and Limpiar_Carpeta_Temporal
            ' empties. A copy never reuses the paths of its source.
            Dim Carpeta As String = Application.StartupPath & "\Fotos\general\temporal\"
            ' With Id_Local 3, the geometry file is "Geometria_3.bmp" in that folder. The other
            ' paths follow the same pattern with their own prefix.
            Ruta_Geometria = Carpeta & "Geometria_" & Id_Local & ".bmp"
            Ruta_Geometria_Report = Carpeta & "Geometria_Report_" & Id_Local & ".bmp"
            Ruta_VenaY = Carpeta & "VenaY_" & Id_Local & ".bmp"
            Ruta_VenaZ = Carpeta & "VenaZ_" & Id_Local & ".bmp"
            Ruta_Espectro_Report_Extended = Carpeta & "Espectro_Report_Extended_" & Id_Local & ".bmp"
            Ruta_VenaY_Report = Carpeta & "VenaY_Report_" & Id_Local & ".bmp"
            Ruta_VenaZ_Report = Carpeta & "VenaZ_Report_" & Id_Local & ".bmp"
            Ruta_VenaY_Report_Extended = Carpeta & "VenaY_Report_Extended_" & Id_Local & ".bmp"
            Ruta_VenaZ_Report_Extended = Carpeta & "VenaZ_Report_Extended_" & Id_Local & ".bmp"
        End Sub

    End Class

#End Region

End Module
