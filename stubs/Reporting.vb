' Stand-in for Microsoft.Reporting.WinForms (the ReportViewer control), which is not to be had
' here. A report renderer is not rebuilt: on RefreshReport this plain viewer shows, as text, the
' report's parameters and the rows of each data source.
Imports System.Text

Namespace Global.Microsoft.Reporting.WinForms

    ''' <summary>
    ''' Only stores the mode; the real ReportViewer's SetDisplayMode also switches the shown report
    ''' to its print layout.
    ''' </summary>
    Public Enum DisplayMode
        Normal
        PrintLayout
    End Enum

    Public Class ReportParameter

        Public ReadOnly Property Name As String
        Public ReadOnly Property Value As String

        Public Sub New(ByVal name As String, ByVal value As String)
            Me.Name = name
            Me.Value = value
        End Sub

    End Class

    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class LocalReport

        Public ReadOnly Property DataSources As New List(Of ReportDataSource)
        Public Property ReportEmbeddedResource As String
        Public Property EnableExternalImages As Boolean
        Public ReadOnly Property Parameters As New List(Of ReportParameter)

        Public Sub SetParameters(ByVal parameters As IEnumerable(Of ReportParameter))
            For Each Parametro As ReportParameter In parameters
                Me.Parameters.RemoveAll(Function(p) p.Name = Parametro.Name)
                Me.Parameters.Add(Parametro)
            Next
        End Sub

    End Class

    Public Class ReportViewer
        Inherits Control

        Public ReadOnly Property LocalReport As New LocalReport
        Public ReadOnly Property DisplayMode As DisplayMode
        Private ReadOnly Texto As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Dock = DockStyle.Fill, .Font = New System.Drawing.Font(FontFamily.GenericMonospace, 9)}

        Public Sub New()
            Controls.Add(Texto)
        End Sub

        Public Sub SetDisplayMode(ByVal mode As DisplayMode)
            _DisplayMode = mode
        End Sub

        Public Sub RefreshReport()
            Dim Informe As New StringBuilder
            Informe.AppendLine(LocalReport.ReportEmbeddedResource).AppendLine()
            For Each Parametro As ReportParameter In LocalReport.Parameters
                Informe.AppendLine(Parametro.Name & ": " & Parametro.Value)
            Next
            For Each Origen As ReportDataSource In LocalReport.DataSources
                Informe.AppendLine().AppendLine("[" & Origen.Name & "]")
                ' Each source's value must be enumerable here; the real control also takes a
                ' DataTable, which is not IEnumerable and so throws InvalidCastException in this
                ' cast.
                For Each Fila As Object In CType(Origen.Value, IEnumerable)
                    Dim Vista As DataRowView = TryCast(Fila, DataRowView)
                    If Vista Is Nothing Then
                        Informe.AppendLine(Convert.ToString(Fila))
                    Else
                        Informe.AppendLine(String.Join(" | ", Vista.Row.Table.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName & "=" & Convert.ToString(Vista.Row(c)))))
                    End If
                Next
            Next
            Texto.Text = Informe.ToString
        End Sub

    End Class

End Namespace
