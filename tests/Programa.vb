''' <summary>
''' Starts the program's main window once, through its default instance as the application
''' framework does, so every test runs against the program as the user sees it.
''' </summary>
Public Class ProgramaFixture

    Public Sub New()
        Principal.Show()
        Application.DoEvents()
    End Sub

    Public Shared ReadOnly Property Principal As Global.e_Flow.Principal
        Get
            Return Global.e_Flow.My.MyProject.Forms.Principal
        End Get
    End Property

End Class

<CollectionDefinition("Programa")>
Public Class ProgramaCollection
    Implements ICollectionFixture(Of ProgramaFixture)
End Class
