Imports System.Security.Cryptography
Imports System.IO
Imports System.Text

''' <summary>
''' Saves, loads and opens the shared Proyecto with BinaryFormatter. It keeps the project file open
''' in Stream_Proyecto between a load and the next save. It detects unsaved edits by comparing a
''' fresh serialization with a snapshot kept in My.Settings.
''' </summary>
Module Modulo_Guardar

    ''' <summary>
    ''' Stays open after CargarProyecto or Guardar_Proyecto with FileShare.None, so other openers
    ''' cannot open the project file until Guardar_Proyecto closes the stream before writing again.
    ''' </summary>
    Public Stream_Proyecto As IO.Stream
    Private FilePath2 As String = "C:\Documents and Settings\Dalrarix\Escritorio\Guardar\encriptado.AF"
    Private FilePath3 As String = "C:\Documents and Settings\Dalrarix\Escritorio\Guardar\desencriptado.AF"
    Private FilePath As String = "C:\Documents and Settings\Dalrarix\Escritorio\Guardar\nombreArchivo.AF"
    Private Const sSecretKey As String = "Password"

    ''' <summary>
    ''' Returns the file name without its extension: the text after the last separator and before
    ''' the last dot. For "C:\a\b.AF" the dot is at index 6 and the backslash at 4, so characters 5
    ''' to 5 give "b". With no dot, or with the last dot before the last separator, the range is
    ''' empty and the result is "".
    ''' </summary>
    Public Function Nombre_Archivo(ByVal Ruta As String) As String
        Dim i, j, K As Integer
        Dim Nombre As String = ""
        i = Ruta.Length - 1
        While i >= 0 AndAlso Ruta(i) <> "."
            i -= 1
        End While
        j = i - 1
        i = Ruta.Length - 1
        While i >= 0 AndAlso Ruta(i) <> "\" AndAlso Ruta(i) <> IO.Path.DirectorySeparatorChar
            i -= 1
        End While
        K = i + 1
        For i = K To j Step +1
            Nombre = Nombre & Ruta(i)
        Next
        Return Nombre


    End Function
    ''' <summary>
    ''' Returns everything before the last separator, without the separator itself, so "C:\a\b.AF"
    ''' gives "C:\a". A path with no separator gives "".
    ''' </summary>
    Public Function Directorio(ByVal Ruta As String) As String
        Dim i, j, K As Integer
        Dim Carpeta As String = ""
        i = Ruta.Length - 1
        While i >= 0 AndAlso Ruta(i) <> "\" AndAlso Ruta(i) <> IO.Path.DirectorySeparatorChar
            i -= 1
        End While

        j = i - 1
        K = 0
        For i = K To j Step +1
            Carpeta = Carpeta & Ruta(i)
        Next
        Return Carpeta


    End Function
    Public Function Ruta_Proyecto() As String
        Return Proyecto.Directorio_Trabajo & "\" & Proyecto.Nombre_Guardado & ".AF"
    End Function
    ''' <summary>
    ''' Falls back to the current project's path unless both a name and a folder are given. Both
    ''' results end in ".AF".
    ''' </summary>
    Public Function Ruta_Crear(Optional ByVal Nombre As String = "", Optional ByVal Directorio As String = "") As String
        If Nombre = "" Or Directorio = "" Then
            Return Proyecto.Directorio_Trabajo & "\" & Proyecto.Nombre_Guardado & ".AF"
        Else
            Return Directorio & "\" & Nombre & ".AF"
        End If

    End Function
    ''' <summary>
    ''' Reports whether Proyecto differs from the snapshot stored by Guardar_Proyecto_Texto. It
    ''' serializes the project to a temporary file, placed next to the saved project or in the
    ''' startup folder if the project was never saved. It reads the bytes back as ISO-8859-1, which
    ''' maps each byte to one character, compares the string and then deletes the file.
    ''' </summary>
    Public Function Detectar_Cambio() As Boolean
        Dim Final As IO.Stream
        Dim PathFinal As String
        If Proyecto.Proyecto_Guardado = True Then
            PathFinal = Ruta_Proyecto() & "_Temp"
        Else
            PathFinal = IO.Path.Combine(Application.StartupPath, "_Temp")
        End If
        Final = IO.File.Create(PathFinal)
        Dim bf As New Runtime.Serialization.Formatters.Binary.BinaryFormatter
        bf.Serialize(Final, Proyecto)
        Final.Close()

        Final = IO.File.OpenRead(PathFinal)
        Dim xReader As New IO.StreamReader(Final, Encoding.GetEncoding("iso-8859-1"))
        Dim str As String
        str = xReader.ReadToEnd
        xReader.Close()
        If str = My.Settings.Sr_Proyecto_Guardado Then
            Detectar_Cambio = False
        Else
            Detectar_Cambio = True
        End If
        IO.File.Delete(PathFinal)

    End Function
    ''' <summary>
    ''' Writes Proyecto to Ruta_Proyecto and leaves the stream open. The stream held from the
    ''' previous load or save is closed first, since it may lock the same file with FileShare.None.
    ''' </summary>
    Public Sub Guardar_Proyecto()

        Dim bf As New Runtime.Serialization.Formatters.Binary.BinaryFormatter

        If Proyecto.Proyecto_Guardado = True Then
            Stream_Proyecto.Close()
        End If

        Stream_Proyecto = New IO.FileStream(Ruta_Proyecto(), IO.FileMode.Create, IO.FileAccess.ReadWrite, IO.FileShare.None)
        ' Set before serializing, so the written copy already records itself as saved.
        Proyecto.Proyecto_Guardado = True
        bf.Serialize(Stream_Proyecto, Proyecto)
        ' Refreshes the snapshot so Detectar_Cambio reports no change right after a save.
        Guardar_Proyecto_Texto()

    End Sub
    ''' <summary>
    ''' Builds a new project holding one zone with one default room, and labels the selection with
    ''' that room's name.
    ''' </summary>
    Public Sub CargarProyectoEnBlanco()
        Proyecto = New Estructura_Proyecto
        Dim SZona As New Estructura_Zona
        Dim SLocal As New Estructura_Local
        SZona.Listado_Locales.Add(SLocal)
        Proyecto.Lista_Zonas.Add(SZona)
        Proyecto.Seleccion.Nombre_Seleccion = Proyecto.Lista_Zonas(0).Listado_Locales(0).Nombre_Local
    End Sub
    Public Sub CargarProyecto(ByVal ruta As String)

        ' The Tipos_Proyecto binder makes Deserialize throw on any type outside the set a saved
        ' project may contain.
        Dim bf As New Runtime.Serialization.Formatters.Binary.BinaryFormatter With {.Binder = New Tipos_Proyecto}
        Dim Mi_Zona As Estructura_Zona
        Dim Mi_Local As Estructura_Local

        ' After loading, the stream stays open and locked in Stream_Proyecto; Guardar_Proyecto
        ' closes it before rewriting.
        Stream_Proyecto = New IO.FileStream(ruta, IO.FileMode.OpenOrCreate, IO.FileAccess.ReadWrite, IO.FileShare.None)

        Proyecto = CType(bf.Deserialize(Stream_Proyecto), Estructura_Proyecto)
        ' The stored folder and name are replaced by those of the path actually opened, so a moved
        ' or renamed file is saved back where it was opened from.
        If Directorio(ruta) <> Proyecto.Directorio_Trabajo Then
            Proyecto.Directorio_Trabajo = Directorio(ruta)
        End If
        If Proyecto.Nombre_Guardado <> Nombre_Archivo(ruta) Then
            Proyecto.Nombre_Guardado = Nombre_Archivo(ruta)
        End If
        'CREAR BMP
        Limpiar_Carpeta_Temporal()
        ' After the temporary image folder is emptied, every room of every zone writes its report
        ' bitmaps there.
        For Each Mi_Zona In Proyecto.Lista_Zonas
            For Each Mi_Local In Mi_Zona.Listado_Locales
                Crear_BMP_Temporal(Mi_Local)
            Next

        Next

    End Sub
    ''' <summary>
    ''' Loads the file at ruta, or a blank project when ruta is empty, then fills acoustic defaults,
    ''' resolves the current room into Local_En_Curso and refreshes the forms. It stores the
    ''' snapshot last, so a freshly opened project, including the defaults just set, counts as
    ''' unchanged.
    ''' </summary>
    Public Sub Abrir_Proyecto(Optional ByVal ruta As String = "")
        Limpiar_Carpeta_Temporal()
        If ruta <> "" Then
            CargarProyecto(ruta)
        Else
            CargarProyectoEnBlanco()
        End If

        Dim Zona As Estructura_Zona
        Dim Local As Estructura_Local

        Dim Zona_Nueva As Estructura_Zona
        Dim Local_Nuevo As Estructura_Local

        'RECORRER CADA ZONA    
        For Each Zona In Proyecto.Lista_Zonas
            'RECORRER CADA LOCAL
            For Each Local In Zona.Listado_Locales
                With Local
                    ' A room with Alfa_Acustica 0 is taken as never set and gets 0.2 with index 2.
                    If .Alfa_Acustica = 0 Then
                        .Alfa_Acustica = 0.2
                        .Indice_Absorpcion_Acustica = 2
                    End If
                End With
            Next

        Next



        Local_En_Curso = Nothing
        ' With a room selected, the room whose Id_Local matches becomes current; if several match,
        ' the last one wins.
        If Proyecto.Seleccion.Zona_Seleccionada = False Then
            For Each Zona_Nueva In Proyecto.Lista_Zonas
                For Each Local_Nuevo In Zona_Nueva.Listado_Locales
                    If Local_Nuevo.Id_Local = Proyecto.Seleccion.Id_Local Then
                        Local_En_Curso = Local_Nuevo
                        Proyecto.Seleccion.Nombre_Seleccion = Local_Nuevo.Nombre_Local
                    End If
                Next
            Next
        Else
            ' With a zone selected, the search starts at the first zone, so Lista_Zonas must hold
            ' at least one zone.
            Dim Zona_Activa As Integer = Proyecto.Lista_Zonas.IndexOf(Proyecto.Lista_Zonas.First())
            Dim Zona_Seleccionada As Estructura_Zona = Proyecto.Lista_Zonas.First
            ' Walks the zones until one has a room, then selects that room, which clears
            ' Zona_Seleccionada and ends the loop. With three zones where only the third has
            ' rooms, Zona_Activa goes 0, 1, 2 and the third zone's first room is chosen. If every
            ' zone is empty, it wraps to 0 after adding a room there, and the next pass selects
            ' that room.
            Do While Proyecto.Seleccion.Zona_Seleccionada

                If Zona_Seleccionada.Listado_Locales.Count > 0 Then
                    Dim Local_Insertar As Estructura_Local = Zona_Seleccionada.Listado_Locales.First
                    With Proyecto.Seleccion
                        .Zona_Seleccionada = False
                        .Id_Local = Local_Insertar.Id_Local
                        .Id_Zona = Zona_Seleccionada.Id_Zona
                        .Nombre_Seleccion = Local_Insertar.Nombre_Local
                        Local_En_Curso = Local_Insertar

                    End With

                Else
                    Zona_Activa = Zona_Activa + 1
                    ' A project with no room left gets a new room in its first zone.
                    If Zona_Activa >= Proyecto.Lista_Zonas.Count Then Zona_Activa = 0 : Proyecto.Lista_Zonas(0).Listado_Locales.Add(New Estructura_Local)
                    Zona_Seleccionada = Proyecto.Lista_Zonas.Item(Zona_Activa)

                End If
            Loop

        End If


        Principal.Actualizar_SubFormularios()

        Proyecto.Selecciona_Local_Visible = Ver_Local_Abierto
        MiSeleccion.Actualizar_TreeView()
        MiSeleccion.Seleccion_Inical()
        Principal.Label_Local.Text = Proyecto.Seleccion.Nombre_Seleccion
        Principal.Text = "e-Flow: " & Proyecto.Nombre_Proyecto

        ' Redraws the Impulsion and Retorno images only when the current room has them active.
        If Local_En_Curso.Impulsion_Activa = True Then
            MiImpulsion.Pintar_Imagen()
        End If
        If Local_En_Curso.Retorno_Activo = True Then
            MiRetorno.Pintar_Imagen()
        End If

        Guardar_Proyecto_Texto()
    End Sub
    ''' <summary>
    ''' Stores the serialized Proyecto in My.Settings.Sr_Proyecto_Guardado as the baseline for
    ''' Detectar_Cambio. It goes through a temporary "blanco" file in the startup folder, read back
    ''' as ISO-8859-1 so each byte becomes exactly one character and the comparison is byte for
    ''' byte.
    ''' </summary>
    Public Sub Guardar_Proyecto_Texto()
        Dim Final As IO.Stream
        Dim PathFinal As String
        PathFinal = IO.Path.Combine(Application.StartupPath, "blanco")
        Final = IO.File.Create(PathFinal)


        Dim bf As New Runtime.Serialization.Formatters.Binary.BinaryFormatter
        bf.Serialize(Final, Proyecto)
        Final.Close()

        Final = IO.File.OpenRead(PathFinal)
        Dim xReader As New IO.StreamReader(Final, Encoding.GetEncoding("iso-8859-1"))
        My.Settings.Sr_Proyecto_Guardado = xReader.ReadToEnd
        xReader.Close()
        IO.File.Delete(PathFinal)
    End Sub
    ''' <summary>
    ''' Encrypts the whole input file with DES into the output file. The key and the IV are both the
    ''' ASCII bytes of sKey, and DES takes 8 bytes, so sKey must be 8 ASCII characters, and
    ''' DecryptFile must be given the same value.
    ''' </summary>
    Public Sub EncryptFile(ByVal sInputFilename As String, ByVal sOutputFilename As String, ByVal sKey As String)

        Dim fsInput As New FileStream(sInputFilename, FileMode.Open, FileAccess.Read)
        Dim fsEncrypted As New FileStream(sOutputFilename, FileMode.Create, FileAccess.Write)
        Dim DES As New DESCryptoServiceProvider()

        DES.Key = ASCIIEncoding.ASCII.GetBytes(sKey)
        DES.IV = ASCIIEncoding.ASCII.GetBytes(sKey)

        Dim desencrypt As ICryptoTransform = DES.CreateEncryptor()
        Dim cryptostream As New CryptoStream(fsEncrypted, desencrypt, CryptoStreamMode.Write)
        ' The upper bound Length - 1 gives a buffer of exactly Length bytes, so the whole file is
        ' held in memory.
        Dim bytearrayinput(fsInput.Length - 1) As Byte


        fsInput.Read(bytearrayinput, 0, bytearrayinput.Length)
        fsInput.Close()


        cryptostream.Write(bytearrayinput, 0, bytearrayinput.Length)





        ' Closing the CryptoStream writes the final padded block and closes fsEncrypted; without
        ' it, the output would lack its last block.
        cryptostream.Close()

    End Sub

    Public Sub DecryptFile(ByVal sInputFilename As String, ByVal sOutputFilename As String, ByVal sKey As String)

        Dim DES As New DESCryptoServiceProvider()
        'A 64 bit key and IV is required for this provider.
        'Set secret key For DES algorithm.
        DES.Key = ASCIIEncoding.ASCII.GetBytes(sKey)
        'Set initialization vector.
        DES.IV = ASCIIEncoding.ASCII.GetBytes(sKey)

        'Create a file stream To read the encrypted file back.
        Dim fsread As New FileStream(sInputFilename, FileMode.Open, FileAccess.Read)
        'Create a DES decryptor from the DES instance.
        Dim desdecrypt As ICryptoTransform = DES.CreateDecryptor()
        'Create crypto stream set to read And do a 
        'DES decryption transform on incoming bytes.
        Dim cryptostreamDecr As New CryptoStream(fsread, desdecrypt, CryptoStreamMode.Read)
        'Write the contents of the decrypted file.
        Dim fsDecrypted As New FileStream(sOutputFilename, FileMode.Create, FileAccess.Write)

        ' Reading through the CryptoStream decrypts and strips the padding that EncryptFile added,
        ' so the output has the original length.
        cryptostreamDecr.CopyTo(fsDecrypted)
        fsDecrypted.Flush()
        fsDecrypted.Close()
        cryptostreamDecr.Close()
        fsread.Close()

    End Sub
    ''' <summary>
    ''' Deletes every file under Fotos\general\temporal in the startup folder, subfolders included;
    ''' the folders themselves remain.
    ''' </summary>
    Public Sub Limpiar_Carpeta_Temporal()

        Dim file As String
        For Each file In My.Computer.FileSystem.GetFiles(Application.StartupPath & "\Fotos\general\temporal", _
            FileIO.SearchOption.SearchAllSubDirectories, "*.*")
            My.Computer.FileSystem.DeleteFile(file)
        Next

    End Sub
    ''' <summary>
    ''' Writes the room's six report bitmaps to the paths stored alongside them, each through
    ''' GuardarImagen.
    ''' </summary>
    Public Sub Crear_BMP_Temporal(ByVal Local As Estructura_Local)
        With Local
            GuardarImagen(.BitMap_Geometria_Report, .Ruta_Geometria_Report)
            GuardarImagen(.BitMap_VenaY_Report, .Ruta_VenaY_Report)
            GuardarImagen(.BitMap_VenaZ_Report, .Ruta_VenaZ_Report)
            GuardarImagen(.BitMap_VenaY_Report_Extended, .Ruta_VenaY_Report_Extended)
            GuardarImagen(.BitMap_VenaZ_Report_Extended, .Ruta_VenaZ_Report_Extended)
            GuardarImagen(.BitMap_Espectro_Report_Extended, .Ruta_Espectro_Report_Extended)
        End With


    End Sub
    ''' <summary>
    ''' Encodes the bitmap as BMP in memory, then writes it over any file at Ruta. Any exception,
    ''' such as a missing bitmap or folder, is ignored, and that image is simply not written.
    ''' </summary>
    Public Sub GuardarImagen(ByVal bm As Bitmap, ByVal Ruta As String)
        Try

            Dim ms As New MemoryStream
            bm.Save(ms, Drawing.Imaging.ImageFormat.Bmp)
            Dim fs As New FileStream(Ruta, FileMode.Create, FileAccess.ReadWrite)
            ms.WriteTo(fs)
            fs.Dispose()
            ms.Dispose()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lets a project file name only the types that a saved project holds: the program's own
    ''' structures, their points and bitmaps, plain values, and arrays and lists of these. Any
    ''' other type stops the open.
    ''' </summary>
    Private Class Tipos_Proyecto
        Inherits Runtime.Serialization.SerializationBinder

        ''' <summary>
        ''' Resolves the named type and returns it only if Permitido accepts it. An unresolvable or
        ''' refused type throws SerializationException carrying the type name, which aborts the
        ''' Deserialize in CargarProyecto.
        ''' </summary>
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            Dim Tipo As Type = Type.GetType(typeName & ", " & assemblyName)
            If Tipo Is Nothing OrElse Not Permitido(Tipo) Then Throw New Runtime.Serialization.SerializationException(typeName)
            Return Tipo
        End Function

        ''' <summary>
        ''' Judges arrays by their element type and allows only List(Of T) among generics, with T
        ''' checked the same way, both recursively. So List(Of Point) and Integer()() pass, while a
        ''' Dictionary is refused.
        ''' </summary>
        Private Shared Function Permitido(ByVal Tipo As Type) As Boolean
            If Tipo.IsArray Then Return Permitido(Tipo.GetElementType())
            If Tipo.IsGenericType Then Return Tipo.GetGenericTypeDefinition() Is GetType(List(Of )) AndAlso Permitido(Tipo.GetGenericArguments()(0))
            Return Tipo.Assembly Is GetType(Estructura_Proyecto).Assembly OrElse Tipo.IsPrimitive OrElse Tipo Is GetType(String) OrElse Tipo Is GetType(Decimal) OrElse Tipo Is GetType(Point) OrElse Tipo Is GetType(Bitmap)
        End Function
    End Class

End Module
