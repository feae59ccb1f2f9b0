' Stand-in for Microsoft.Office.Interop.Excel. Excel is a host program and is not rebuilt: this
' plain stand-in holds the cells of a sheet, and when the application is made visible it writes
' each workbook's first sheet as a CSV file <temp folder>/BookN.csv for the user to open.
Imports System.IO
Imports System.Text

Namespace Global.Microsoft.Office.Interop.Excel

    Public Class Application

        Private Shared Contador_Libros As Integer = 0
        Private ReadOnly _Workbooks As New Workbooks(Me)
        Private _Visible As Boolean

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return _Workbooks
            End Get
        End Property

        Friend Shared Function Nuevo_Nombre() As String
            Contador_Libros += 1
            Return "Book" & Contador_Libros
        End Function

        Public Property Visible As Boolean
            Get
                Return _Visible
            End Get
            Set(ByVal value As Boolean)
                _Visible = value
                If value Then
                    For Each Libro As Workbook In _Workbooks
                        Libro.Escribir_CSV(Path.Combine(Path.GetTempPath(), Libro.Name & ".csv"))
                    Next
                End If
            End Set
        End Property

    End Class

    Public Class Workbooks
        Inherits List(Of Workbook)

        Private ReadOnly Aplicacion As Application

        Friend Sub New(ByVal Aplicacion0 As Application)
            Aplicacion = Aplicacion0
        End Sub

        Public Overloads Function Add() As Workbook
            Dim Libro As New Workbook(Application.Nuevo_Nombre())
            MyBase.Add(Libro)
            Return Libro
        End Function

    End Class

    Public Class Workbook

        Public ReadOnly Name As String
        Private ReadOnly Hojas As New List(Of Worksheet) From {New Worksheet()}

        Friend Sub New(ByVal Nombre As String)
            Name = Nombre
        End Sub

        Public ReadOnly Property Worksheets(ByVal Index As Object) As Object
            Get
                ' The index goes through CInt, so a sheet name such as "Sheet1" throws here, while
                ' Excel also accepts names; each new workbook here has just one sheet.
                Return Hojas(CInt(Index) - 1)
            End Get
        End Property

        Friend Sub Escribir_CSV(ByVal Ruta As String)
            Dim Hoja As Worksheet = Hojas(0)
            Dim Texto As New StringBuilder
            For Fila As Integer = 1 To Hoja.Ultima_Fila
                Dim Campos As New List(Of String)
                For Columna As Integer = 1 To Hoja.Ultima_Columna
                    Dim Valor As Object = Hoja.Celda(Fila, Columna)
                    Dim Campo As String = If(Valor Is Nothing, "", Convert.ToString(Valor))
                    If Campo.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then Campo = """" & Campo.Replace("""", """""") & """"
                    Campos.Add(Campo)
                Next
                Texto.Append(String.Join(",", Campos)).Append(ControlChars.CrLf)
            Next
            File.WriteAllText(Ruta, Texto.ToString, Encoding.UTF8)
        End Sub

    End Class

    Public Class Worksheet

        Private ReadOnly Celdas As New Dictionary(Of Long, Object)
        Friend Ultima_Fila, Ultima_Columna As Integer

        Public Property Visible As Object

        ''' <summary>
        ''' Does nothing here, whereas Excel makes the sheet the active one.
        ''' </summary>
        Public Sub Activate()
        End Sub

        Public ReadOnly Property Range(ByVal Cell1 As Object) As Range
            Get
                Return New Range(Me, CStr(Cell1))
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, Integer.MaxValue, Integer.MaxValue)
            End Get
        End Property

        Friend Function Celda(ByVal Fila As Integer, ByVal Columna As Integer) As Object
            Dim Valor As Object = Nothing
            Celdas.TryGetValue(CLng(Fila) << 20 Or Columna, Valor)
            Return Valor
        End Function

        Friend Sub Escribir(ByVal Fila As Integer, ByVal Columna As Integer, ByVal Valor As Object)
            Celdas(CLng(Fila) << 20 Or Columna) = Valor
            Ultima_Fila = Math.Max(Ultima_Fila, Fila)
            Ultima_Columna = Math.Max(Ultima_Columna, Columna)
        End Sub

    End Class

    Public Class Range

        Private ReadOnly Hoja As Worksheet
        Private ReadOnly Fila1, Columna1, Fila2, Columna2 As Integer
        Private ReadOnly _Interior As New Interior
        Private ReadOnly _Font As New Font

        ''' <summary>
        ''' Stored but never applied: the CSV writes each value with Convert.ToString, not with
        ''' Excel's number format.
        ''' </summary>
        Public Property NumberFormat As Object

        Friend Sub New(ByVal Hoja0 As Worksheet, ByVal F1 As Integer, ByVal C1 As Integer, ByVal F2 As Integer, ByVal C2 As Integer)
            Hoja = Hoja0 : Fila1 = F1 : Columna1 = C1 : Fila2 = F2 : Columna2 = C2
        End Sub

        ' Addresses such as "A1", "A1:F1", "B:B" or "A:F".
        Friend Sub New(ByVal Hoja0 As Worksheet, ByVal Direccion As String)
            Hoja = Hoja0
            Dim Partes() As String = Direccion.Split(":"c)
            Leer_Celda(Partes(0), Fila1, Columna1)
            Leer_Celda(Partes(Partes.Length - 1), Fila2, Columna2)
            If Fila1 = 0 Then Fila1 = 1
            If Fila2 = 0 Then Fila2 = Integer.MaxValue
        End Sub

        Private Shared Sub Leer_Celda(ByVal Texto As String, ByRef Fila As Integer, ByRef Columna As Integer)
            Dim Letras As String = New String(Texto.TakeWhile(Function(c) Char.IsLetter(c)).ToArray).ToUpperInvariant
            Columna = Numero_Columna(Letras)
            Dim Numero As String = Texto.Substring(Letras.Length)
            Fila = If(Numero = "", 0, CInt(Numero))
        End Sub

        Private Shared Function Numero_Columna(ByVal Letras As String) As Integer
            Dim Numero As Integer = 0
            For Each c As Char In Letras.ToUpperInvariant
                Numero = Numero * 26 + (AscW(c) - AscW("A"c) + 1)
            Next
            Return Numero
        End Function

        Public ReadOnly Property Cells As Range
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property Interior As Interior
            Get
                Return _Interior
            End Get
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return _Font
            End Get
        End Property

        ' The value of the top-left cell; setting it fills every cell of the range.
        Public Property Value As Object
            Get
                ' Excel returns a two-dimensional array for a range of several cells; here it is
                ' always the top-left cell alone.
                Return Hoja.Celda(Fila1, Columna1)
            End Get
            Set(ByVal v As Object)
                For Fila As Integer = Fila1 To Fila2
                    For Columna As Integer = Columna1 To Columna2
                        Hoja.Escribir(Fila, Columna, v)
                    Next
                Next
            End Set
        End Property

        ' Cell relative to the range's top-left corner; the column may be a number or letters.
        Default Public Property Item(ByVal RowIndex As Object, ByVal ColumnIndex As Object) As Object
            Get
                ' In Excel the item is a Range object; here it is the cell's value itself.
                Return Hoja.Celda(Fila1 + CInt(RowIndex) - 1, Columna1 + Columna_Indice(ColumnIndex) - 1)
            End Get
            Set(ByVal v As Object)
                Hoja.Escribir(Fila1 + CInt(RowIndex) - 1, Columna1 + Columna_Indice(ColumnIndex) - 1, v)
            End Set
        End Property

        Private Shared Function Columna_Indice(ByVal Columna As Object) As Integer
            If TypeOf Columna Is String AndAlso Not IsNumeric(Columna) Then Return Numero_Columna(CStr(Columna))
            Return CInt(Columna)
        End Function

        ''' <summary>
        ''' Merge does nothing here, whereas Excel merges the range into one cell.
        ''' </summary>
        Public Function Merge() As Object
            Return Nothing
        End Function

        ''' <summary>
        ''' AutoFit does nothing here, whereas Excel resizes the columns to fit their contents.
        ''' </summary>
        Public Function AutoFit() As Object
            Return Nothing
        End Function

    End Class

    Public Class Interior
        ''' <summary>
        ''' Colour and font size are kept but never written out, since the CSV holds only values.
        ''' </summary>
        Public Property Color As Object
    End Class

    Public Class Font
        Public Property Size As Object
    End Class

End Namespace
