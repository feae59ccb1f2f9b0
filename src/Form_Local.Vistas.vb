Partial Class Form_Local

    ''' <summary>
    ''' Refills the row combo (XZ) with 1..N_LineaY and the column combo (YZ) with 1..N_ColumnaX of
    ''' the supply layout. With supply off Parametros_Impulsion is Nothing and both lists stay
    ''' empty. CambiarVista then shows the pair of the current plane with the stored row or column.
    ''' It does not redraw; the callers do.
    ''' </summary>
    Friend Sub Actualizar_Combo_FilasColumnas()
        ' Rebinding DataSource raises SelectedIndexChanged, which must not store or redraw.
        Desactivar_Filas_Columnas = True
        Dim Filas As New List(Of Integer)
        Dim Columnas As New List(Of Integer)
        If Local_En_Curso.Impulsion_Activa Then
            For i = 1 To Parametros_Impulsion.N_LineaY
                Filas.Add(i)
            Next
            For i = 1 To Parametros_Impulsion.N_ColumnaX
                Columnas.Add(i)
            Next
        End If
        XZ_ComboBox.DataSource = Filas
        YZ_ComboBox.DataSource = Columnas
        Desactivar_Filas_Columnas = False

        Call CambiarVista()
    End Sub

    ''' <summary>
    ''' Copies the plane of the buttons into VisualizarFilas, which only this method writes. The
    ''' row combo goes with the X-Z plane and the column combo with Y-Z; both are hidden while
    ''' supply is off. The visible combo shows NumeroFilaColumna, kept within the current count.
    ''' It does not redraw; the callers do.
    ''' </summary>
    Friend Sub CambiarVista()
        With Local_En_Curso
            .VisualizarFilas = X_Z_RadioButton.Checked

            XZ_ComboBox.Visible = .Impulsion_Activa And .VisualizarFilas
            XZ_Label.Visible = XZ_ComboBox.Visible
            YZ_ComboBox.Visible = .Impulsion_Activa And Not .VisualizarFilas
            YZ_Label.Visible = YZ_ComboBox.Visible

            Dim Combo As ComboBox = YZ_ComboBox
            If .VisualizarFilas Then Combo = XZ_ComboBox
            If Combo.Items.Count > 0 Then
                ' Fewer rows or columns than the stored number leave the cut on the last one.
                Desactivar_Filas_Columnas = True
                .NumeroFilaColumna = Math.Min(.NumeroFilaColumna, Combo.Items.Count)
                Combo.SelectedIndex = .NumeroFilaColumna - 1
                Desactivar_Filas_Columnas = False
            End If
        End With
    End Sub

    Private Sub XZ_ComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Desactivar_Filas_Columnas = False Then
            Local_En_Curso.NumeroFilaColumna = XZ_ComboBox.SelectedIndex + 1
            Call Dibujar()
        End If
    End Sub
    Private Sub YZ_ComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Desactivar_Filas_Columnas = False Then
            Local_En_Curso.NumeroFilaColumna = YZ_ComboBox.SelectedIndex + 1
            Call Dibujar()
        End If
    End Sub

End Class
