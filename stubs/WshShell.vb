' Stand-in for the COM library IWshRuntimeLibrary (Windows Script Host), which is not to be had
' here. Only RegRead of the decimal separator key is called; it answers what that key holds: the
' current culture's decimal separator.
Imports System.Globalization

Namespace Global.IWshRuntimeLibrary

    Public Class WshShell

        Public Function RegRead(ByVal Name As String) As Object
            If Name.EndsWith("\International\sDecimal", StringComparison.OrdinalIgnoreCase) Then
                Return CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
            End If
            Throw New ArgumentException("Unable to read registry key " & Name)
        End Function

    End Class

End Namespace
