' Stand-in for Microsoft.WindowsAPICodePack.Shell.ShellFile (the Windows Shell), which is not to
' be had here. Only FromFilePath, Thumbnail.LargeBitmap and Dispose are called. The thumbnail of
' an image file is that image; any other file (a video) gives a blank bitmap.

Namespace Global.Microsoft.WindowsAPICodePack.Shell

    Public Class ShellFile
        Implements IDisposable

        Private ReadOnly Ruta As String

        Private Sub New(ByVal Ruta0 As String)
            Ruta = Ruta0
        End Sub

        Public Shared Function FromFilePath(ByVal path As String) As ShellFile
            Dim Ruta0 As String = path.Replace("\", IO.Path.DirectorySeparatorChar)
            If Not IO.File.Exists(Ruta0) Then Throw New IO.FileNotFoundException(path)
            Return New ShellFile(Ruta0)
        End Function

        Public ReadOnly Property Thumbnail As ShellThumbnail
            Get
                Return New ShellThumbnail(Ruta)
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

    Public Class ShellThumbnail

        Private ReadOnly Ruta As String

        Friend Sub New(ByVal Ruta0 As String)
            Ruta = Ruta0
        End Sub

        Public ReadOnly Property LargeBitmap As Bitmap
            Get
                Try
                    Using Imagen As Image = Image.FromFile(Ruta)
                        Return New Bitmap(Imagen)
                    End Using
                Catch ex As OutOfMemoryException
                    ' Image.FromFile answers a file that is not an image with OutOfMemoryException.
                    Return New Bitmap(96, 96)
                End Try
            End Get
        End Property

    End Class

End Namespace
