Partial Class Form_SeleccionarLocal

    ''' <summary>
    ''' True while VisibleChanged runs. The selector sits in a panel of zero height until Ver_Local
    ''' opens it; under Mono, showing an embedded form from zero size raises VisibleChanged again
    ''' from inside itself without end, so the nested call is dropped.
    ''' </summary>
    Private En_Cambio_Visible As Boolean

    Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
        If En_Cambio_Visible Then Exit Sub
        En_Cambio_Visible = True
        Try
            MyBase.OnVisibleChanged(e)
        Finally
            En_Cambio_Visible = False
        End Try
    End Sub

End Class
