' Shows an enlarged view whose content is picked by the Origen_Ampliado string, either by copying
' an image from another form or by calling a drawing routine. Load and resize arm the Retraso
' timer for one deferred repaint, and Paint also repaints directly. Losing focus closes the form,
' and closing refreshes the main views.
Option Explicit On
Imports e_Flow.Modulo_Estructuras
Imports e_Flow.Module_Calculo
Public Class Dibujo_Ampliado
    Private Contador_retraso As Integer = 1

    Private Sub Geometria_Ampliado_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Geometry and the Lw plot are redrawn only when an impulsion is active and tab index 1 is
        ' selected; the local form is refreshed in every case.
        If Local_En_Curso.Impulsion_Activa And Principal.Tab_Local.SelectedIndex = 1 Then
            Module_DibujoGeo.Dibujo_Geo(False, Local_En_Curso.BitMap_Geometria, False, True, False)
            MiImpulsion.Trazar_Lw_PorFreq(False)
        End If
        MiLocal.Actualizar_Formulario()
    End Sub
    Private Sub Dibujo_Ampliado_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load, Me.SizeChanged
        ' Resetting to 0 means the next tick brings the counter to 1, which triggers the repaint.
        Contador_retraso = 0
        Retraso.Enabled = True
    End Sub
    Private Sub Geometria_Ampliado_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        Me.Close()
    End Sub
    Private Sub Pintar_formulario()
        ' A value that matches no case draws nothing.
        Select Case Origen_Ampliado
            Case "Difusion-Foto"
                MiAmpliado.Agrandado_PictureBox.BackgroundImage = MiImpulsion.Imagen_PictureBox.Image
            Case "Retorno-Foto"
                MiAmpliado.Agrandado_PictureBox.BackgroundImage = MiRetorno.Imagen_PictureBox.Image
            Case "Difusion-Geometria"
                Module_DibujoGeo.Dibujo_Geo_PB(False, MiAmpliado.Agrandado_PictureBox, True, True, False)
            Case "Ampliar_Vista_Planta"
                Module1.Dibujo_Ampliado_Planta(False)
            Case "Ampliar_Vista_Sección"
                Module1.Dibujo_Ampliado_Seccion(False)
        End Select
    End Sub
    Private Sub Dibujo_Ampliado_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Pintar_formulario()
    End Sub
    Private Sub Retraso_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Retraso.Tick
        Contador_retraso += 1

        If Contador_retraso = 1 Then
            Pintar_formulario()
            ' Stopping the timer here limits the deferred repaint to one per load or resize.
            Retraso.Enabled = False
        End If
    End Sub
End Class
