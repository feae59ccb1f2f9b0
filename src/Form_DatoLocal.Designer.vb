<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_DatoLocal
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_DatoLocal))
        Me.Altura_Local_TextBox = New System.Windows.Forms.TextBox
        Me.Profundidad_Local_TextBox = New System.Windows.Forms.TextBox
        Me.Anchura_Local_TextBox = New System.Windows.Forms.TextBox
        Me.Texto_Altura = New System.Windows.Forms.Label
        Me.Texto_Anchura = New System.Windows.Forms.Label
        Me.Texto_Profundidad = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Texto_Altura_Max = New System.Windows.Forms.Label
        Me.Texto_Altura_Min = New System.Windows.Forms.Label
        Me.Texto_Distancia_Interior = New System.Windows.Forms.Label
        Me.Altura_Minima_Zona_Ocupada_TextBox = New System.Windows.Forms.TextBox
        Me.Altura_Maxima_Zona_Ocupada_TextBox = New System.Windows.Forms.TextBox
        Me.Distancia_Pared_Zona_Ocupada_TextBox = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Texto_Distancia_Exterior = New System.Windows.Forms.Label
        Me.Distancia_Ventana_Zon_Ocupada_TextBox = New System.Windows.Forms.TextBox
        Me.Pared1_CheckBox = New System.Windows.Forms.CheckBox
        Me.Pared2_CheckBox = New System.Windows.Forms.CheckBox
        Me.Pared3_CheckBox = New System.Windows.Forms.CheckBox
        Me.Pared4_CheckBox = New System.Windows.Forms.CheckBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Nombre_Local_TextBox = New System.Windows.Forms.TextBox
        Me.Presion_Sonora_Max_TextBox = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.V_Max_TextBox = New System.Windows.Forms.TextBox
        Me.Texto_Nombre_Local = New System.Windows.Forms.Label
        Me.Texto_Paredes_Exteriores = New System.Windows.Forms.Label
        Me.Alfa_Panel = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Alfa_NumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.Label_Acustica = New System.Windows.Forms.Label
        Me.AbsorpcionPersonalizada_RadioButton = New System.Windows.Forms.RadioButton
        Me.AbsorpcionAlta_RadioButton = New System.Windows.Forms.RadioButton
        Me.AbsorpcionMedia_RadioButton = New System.Windows.Forms.RadioButton
        Me.AbsorpcionBaja_RadioButton = New System.Windows.Forms.RadioButton
        Me.Texto_Absorpcion = New System.Windows.Forms.Label
        Me.Potencia_Sonora_Unidad = New System.Windows.Forms.Label
        Me.Presion_Sonora_Unidad = New System.Windows.Forms.Label
        Me.PotenciaSonora_CheckBox = New System.Windows.Forms.CheckBox
        Me.PresionSonora_CheckBox = New System.Windows.Forms.CheckBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.V_Res_TextBox = New System.Windows.Forms.TextBox
        Me.PotenciaSonoraMax_TextBox = New System.Windows.Forms.TextBox
        Me.Label_Confort = New System.Windows.Forms.Label
        Me.Label_ZonaOcupada = New System.Windows.Forms.Label
        Me.Label_DimensionesLocal = New System.Windows.Forms.Label
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.VRes_CheckBox = New System.Windows.Forms.CheckBox
        Me.VMax_CheckBox = New System.Windows.Forms.CheckBox
        Me.Alfa_Panel.SuspendLayout()
        CType(Me.Alfa_NumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Altura_Local_TextBox
        '
        resources.ApplyResources(Me.Altura_Local_TextBox, "Altura_Local_TextBox")
        Me.Altura_Local_TextBox.Name = "Altura_Local_TextBox"
        '
        'Profundidad_Local_TextBox
        '
        resources.ApplyResources(Me.Profundidad_Local_TextBox, "Profundidad_Local_TextBox")
        Me.Profundidad_Local_TextBox.Name = "Profundidad_Local_TextBox"
        '
        'Anchura_Local_TextBox
        '
        resources.ApplyResources(Me.Anchura_Local_TextBox, "Anchura_Local_TextBox")
        Me.Anchura_Local_TextBox.Name = "Anchura_Local_TextBox"
        '
        'Texto_Altura
        '
        resources.ApplyResources(Me.Texto_Altura, "Texto_Altura")
        Me.Texto_Altura.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Texto_Altura.Name = "Texto_Altura"
        '
        'Texto_Anchura
        '
        resources.ApplyResources(Me.Texto_Anchura, "Texto_Anchura")
        Me.Texto_Anchura.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Texto_Anchura.Name = "Texto_Anchura"
        '
        'Texto_Profundidad
        '
        resources.ApplyResources(Me.Texto_Profundidad, "Texto_Profundidad")
        Me.Texto_Profundidad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Texto_Profundidad.Name = "Texto_Profundidad"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Name = "Label6"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Name = "Label7"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Name = "Label10"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Name = "Label11"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Name = "Label12"
        '
        'Texto_Altura_Max
        '
        resources.ApplyResources(Me.Texto_Altura_Max, "Texto_Altura_Max")
        Me.Texto_Altura_Max.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Texto_Altura_Max.Name = "Texto_Altura_Max"
        '
        'Texto_Altura_Min
        '
        resources.ApplyResources(Me.Texto_Altura_Min, "Texto_Altura_Min")
        Me.Texto_Altura_Min.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Texto_Altura_Min.Name = "Texto_Altura_Min"
        '
        'Texto_Distancia_Interior
        '
        resources.ApplyResources(Me.Texto_Distancia_Interior, "Texto_Distancia_Interior")
        Me.Texto_Distancia_Interior.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Texto_Distancia_Interior.Name = "Texto_Distancia_Interior"
        '
        'Altura_Minima_Zona_Ocupada_TextBox
        '
        resources.ApplyResources(Me.Altura_Minima_Zona_Ocupada_TextBox, "Altura_Minima_Zona_Ocupada_TextBox")
        Me.Altura_Minima_Zona_Ocupada_TextBox.Name = "Altura_Minima_Zona_Ocupada_TextBox"
        '
        'Altura_Maxima_Zona_Ocupada_TextBox
        '
        resources.ApplyResources(Me.Altura_Maxima_Zona_Ocupada_TextBox, "Altura_Maxima_Zona_Ocupada_TextBox")
        Me.Altura_Maxima_Zona_Ocupada_TextBox.Name = "Altura_Maxima_Zona_Ocupada_TextBox"
        '
        'Distancia_Pared_Zona_Ocupada_TextBox
        '
        resources.ApplyResources(Me.Distancia_Pared_Zona_Ocupada_TextBox, "Distancia_Pared_Zona_Ocupada_TextBox")
        Me.Distancia_Pared_Zona_Ocupada_TextBox.Name = "Distancia_Pared_Zona_Ocupada_TextBox"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Name = "Label16"
        '
        'Texto_Distancia_Exterior
        '
        resources.ApplyResources(Me.Texto_Distancia_Exterior, "Texto_Distancia_Exterior")
        Me.Texto_Distancia_Exterior.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Texto_Distancia_Exterior.Name = "Texto_Distancia_Exterior"
        '
        'Distancia_Ventana_Zon_Ocupada_TextBox
        '
        resources.ApplyResources(Me.Distancia_Ventana_Zon_Ocupada_TextBox, "Distancia_Ventana_Zon_Ocupada_TextBox")
        Me.Distancia_Ventana_Zon_Ocupada_TextBox.Name = "Distancia_Ventana_Zon_Ocupada_TextBox"
        '
        'Pared1_CheckBox
        '
        resources.ApplyResources(Me.Pared1_CheckBox, "Pared1_CheckBox")
        Me.Pared1_CheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pared1_CheckBox.Name = "Pared1_CheckBox"
        Me.Pared1_CheckBox.UseVisualStyleBackColor = True
        '
        'Pared2_CheckBox
        '
        resources.ApplyResources(Me.Pared2_CheckBox, "Pared2_CheckBox")
        Me.Pared2_CheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pared2_CheckBox.Name = "Pared2_CheckBox"
        Me.Pared2_CheckBox.UseVisualStyleBackColor = True
        '
        'Pared3_CheckBox
        '
        resources.ApplyResources(Me.Pared3_CheckBox, "Pared3_CheckBox")
        Me.Pared3_CheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pared3_CheckBox.Name = "Pared3_CheckBox"
        Me.Pared3_CheckBox.UseVisualStyleBackColor = True
        '
        'Pared4_CheckBox
        '
        resources.ApplyResources(Me.Pared4_CheckBox, "Pared4_CheckBox")
        Me.Pared4_CheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pared4_CheckBox.Name = "Pared4_CheckBox"
        Me.Pared4_CheckBox.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'Nombre_Local_TextBox
        '
        Me.Nombre_Local_TextBox.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Nombre_Local_TextBox, "Nombre_Local_TextBox")
        Me.Nombre_Local_TextBox.Name = "Nombre_Local_TextBox"
        '
        'Presion_Sonora_Max_TextBox
        '
        resources.ApplyResources(Me.Presion_Sonora_Max_TextBox, "Presion_Sonora_Max_TextBox")
        Me.Presion_Sonora_Max_TextBox.Name = "Presion_Sonora_Max_TextBox"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Name = "Label9"
        '
        'V_Max_TextBox
        '
        resources.ApplyResources(Me.V_Max_TextBox, "V_Max_TextBox")
        Me.V_Max_TextBox.Name = "V_Max_TextBox"
        '
        'Texto_Nombre_Local
        '
        resources.ApplyResources(Me.Texto_Nombre_Local, "Texto_Nombre_Local")
        Me.Texto_Nombre_Local.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Texto_Nombre_Local.Name = "Texto_Nombre_Local"
        '
        'Texto_Paredes_Exteriores
        '
        resources.ApplyResources(Me.Texto_Paredes_Exteriores, "Texto_Paredes_Exteriores")
        Me.Texto_Paredes_Exteriores.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Texto_Paredes_Exteriores.Name = "Texto_Paredes_Exteriores"
        '
        'Alfa_Panel
        '
        Me.Alfa_Panel.Controls.Add(Me.Label1)
        Me.Alfa_Panel.Controls.Add(Me.Alfa_NumericUpDown)
        resources.ApplyResources(Me.Alfa_Panel, "Alfa_Panel")
        Me.Alfa_Panel.Name = "Alfa_Panel"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Name = "Label1"
        '
        'Alfa_NumericUpDown
        '
        Me.Alfa_NumericUpDown.DecimalPlaces = 2
        resources.ApplyResources(Me.Alfa_NumericUpDown, "Alfa_NumericUpDown")
        Me.Alfa_NumericUpDown.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Alfa_NumericUpDown.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Alfa_NumericUpDown.Minimum = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Alfa_NumericUpDown.Name = "Alfa_NumericUpDown"
        Me.Alfa_NumericUpDown.Tag = ""
        Me.Alfa_NumericUpDown.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'Label_Acustica
        '
        Me.Label_Acustica.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.Label_Acustica, "Label_Acustica")
        Me.Label_Acustica.Name = "Label_Acustica"
        '
        'AbsorpcionPersonalizada_RadioButton
        '
        resources.ApplyResources(Me.AbsorpcionPersonalizada_RadioButton, "AbsorpcionPersonalizada_RadioButton")
        Me.AbsorpcionPersonalizada_RadioButton.Name = "AbsorpcionPersonalizada_RadioButton"
        Me.AbsorpcionPersonalizada_RadioButton.UseVisualStyleBackColor = True
        '
        'AbsorpcionAlta_RadioButton
        '
        resources.ApplyResources(Me.AbsorpcionAlta_RadioButton, "AbsorpcionAlta_RadioButton")
        Me.AbsorpcionAlta_RadioButton.Name = "AbsorpcionAlta_RadioButton"
        Me.AbsorpcionAlta_RadioButton.UseVisualStyleBackColor = True
        '
        'AbsorpcionMedia_RadioButton
        '
        resources.ApplyResources(Me.AbsorpcionMedia_RadioButton, "AbsorpcionMedia_RadioButton")
        Me.AbsorpcionMedia_RadioButton.Name = "AbsorpcionMedia_RadioButton"
        Me.AbsorpcionMedia_RadioButton.UseVisualStyleBackColor = True
        '
        'AbsorpcionBaja_RadioButton
        '
        resources.ApplyResources(Me.AbsorpcionBaja_RadioButton, "AbsorpcionBaja_RadioButton")
        Me.AbsorpcionBaja_RadioButton.Name = "AbsorpcionBaja_RadioButton"
        Me.AbsorpcionBaja_RadioButton.UseVisualStyleBackColor = True
        '
        'Texto_Absorpcion
        '
        resources.ApplyResources(Me.Texto_Absorpcion, "Texto_Absorpcion")
        Me.Texto_Absorpcion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Texto_Absorpcion.Name = "Texto_Absorpcion"
        '
        'Potencia_Sonora_Unidad
        '
        resources.ApplyResources(Me.Potencia_Sonora_Unidad, "Potencia_Sonora_Unidad")
        Me.Potencia_Sonora_Unidad.Name = "Potencia_Sonora_Unidad"
        '
        'Presion_Sonora_Unidad
        '
        resources.ApplyResources(Me.Presion_Sonora_Unidad, "Presion_Sonora_Unidad")
        Me.Presion_Sonora_Unidad.Name = "Presion_Sonora_Unidad"
        '
        'PotenciaSonora_CheckBox
        '
        resources.ApplyResources(Me.PotenciaSonora_CheckBox, "PotenciaSonora_CheckBox")
        Me.PotenciaSonora_CheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PotenciaSonora_CheckBox.Name = "PotenciaSonora_CheckBox"
        Me.PotenciaSonora_CheckBox.UseVisualStyleBackColor = True
        '
        'PresionSonora_CheckBox
        '
        resources.ApplyResources(Me.PresionSonora_CheckBox, "PresionSonora_CheckBox")
        Me.PresionSonora_CheckBox.Checked = True
        Me.PresionSonora_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PresionSonora_CheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PresionSonora_CheckBox.Name = "PresionSonora_CheckBox"
        Me.PresionSonora_CheckBox.UseVisualStyleBackColor = True
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Name = "Label19"
        '
        'V_Res_TextBox
        '
        resources.ApplyResources(Me.V_Res_TextBox, "V_Res_TextBox")
        Me.V_Res_TextBox.Name = "V_Res_TextBox"
        '
        'PotenciaSonoraMax_TextBox
        '
        resources.ApplyResources(Me.PotenciaSonoraMax_TextBox, "PotenciaSonoraMax_TextBox")
        Me.PotenciaSonoraMax_TextBox.Name = "PotenciaSonoraMax_TextBox"
        '
        'Label_Confort
        '
        resources.ApplyResources(Me.Label_Confort, "Label_Confort")
        Me.Label_Confort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Confort.Name = "Label_Confort"
        '
        'Label_ZonaOcupada
        '
        resources.ApplyResources(Me.Label_ZonaOcupada, "Label_ZonaOcupada")
        Me.Label_ZonaOcupada.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_ZonaOcupada.Name = "Label_ZonaOcupada"
        '
        'Label_DimensionesLocal
        '
        resources.ApplyResources(Me.Label_DimensionesLocal, "Label_DimensionesLocal")
        Me.Label_DimensionesLocal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_DimensionesLocal.Name = "Label_DimensionesLocal"
        '
        'ShapeContainer1
        '
        resources.ApplyResources(Me.ShapeContainer1, "ShapeContainer1")
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape4, Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        resources.ApplyResources(Me.LineShape4, "LineShape4")
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        resources.ApplyResources(Me.LineShape3, "LineShape3")
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        resources.ApplyResources(Me.LineShape2, "LineShape2")
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        resources.ApplyResources(Me.LineShape1, "LineShape1")
        '
        'VRes_CheckBox
        '
        resources.ApplyResources(Me.VRes_CheckBox, "VRes_CheckBox")
        Me.VRes_CheckBox.Checked = True
        Me.VRes_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VRes_CheckBox.Name = "VRes_CheckBox"
        Me.VRes_CheckBox.UseVisualStyleBackColor = True
        '
        'VMax_CheckBox
        '
        resources.ApplyResources(Me.VMax_CheckBox, "VMax_CheckBox")
        Me.VMax_CheckBox.Name = "VMax_CheckBox"
        Me.VMax_CheckBox.UseVisualStyleBackColor = True
        '
        'Form_DatoLocal
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ControlBox = False
        Me.Controls.Add(Me.VMax_CheckBox)
        Me.Controls.Add(Me.VRes_CheckBox)
        Me.Controls.Add(Me.Nombre_Local_TextBox)
        Me.Controls.Add(Me.Texto_Nombre_Local)
        Me.Controls.Add(Me.Label_DimensionesLocal)
        Me.Controls.Add(Me.Label_ZonaOcupada)
        Me.Controls.Add(Me.Label_Confort)
        Me.Controls.Add(Me.Texto_Paredes_Exteriores)
        Me.Controls.Add(Me.Potencia_Sonora_Unidad)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Alfa_Panel)
        Me.Controls.Add(Me.Pared4_CheckBox)
        Me.Controls.Add(Me.Presion_Sonora_Unidad)
        Me.Controls.Add(Me.Pared3_CheckBox)
        Me.Controls.Add(Me.PotenciaSonora_CheckBox)
        Me.Controls.Add(Me.Pared2_CheckBox)
        Me.Controls.Add(Me.Label_Acustica)
        Me.Controls.Add(Me.Pared1_CheckBox)
        Me.Controls.Add(Me.PresionSonora_CheckBox)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Texto_Distancia_Exterior)
        Me.Controls.Add(Me.AbsorpcionPersonalizada_RadioButton)
        Me.Controls.Add(Me.Distancia_Ventana_Zon_Ocupada_TextBox)
        Me.Controls.Add(Me.V_Res_TextBox)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.AbsorpcionAlta_RadioButton)
        Me.Controls.Add(Me.Texto_Altura_Max)
        Me.Controls.Add(Me.Texto_Altura_Min)
        Me.Controls.Add(Me.Texto_Distancia_Interior)
        Me.Controls.Add(Me.Altura_Minima_Zona_Ocupada_TextBox)
        Me.Controls.Add(Me.PotenciaSonoraMax_TextBox)
        Me.Controls.Add(Me.Altura_Maxima_Zona_Ocupada_TextBox)
        Me.Controls.Add(Me.AbsorpcionMedia_RadioButton)
        Me.Controls.Add(Me.Distancia_Pared_Zona_Ocupada_TextBox)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.V_Max_TextBox)
        Me.Controls.Add(Me.AbsorpcionBaja_RadioButton)
        Me.Controls.Add(Me.Presion_Sonora_Max_TextBox)
        Me.Controls.Add(Me.Texto_Profundidad)
        Me.Controls.Add(Me.Texto_Absorpcion)
        Me.Controls.Add(Me.Altura_Local_TextBox)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Profundidad_Local_TextBox)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Anchura_Local_TextBox)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Texto_Altura)
        Me.Controls.Add(Me.Texto_Anchura)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_DatoLocal"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Tag = ""
        Me.Alfa_Panel.ResumeLayout(False)
        Me.Alfa_Panel.PerformLayout()
        CType(Me.Alfa_NumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Altura_Local_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Profundidad_Local_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Anchura_Local_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Texto_Altura As System.Windows.Forms.Label
    Friend WithEvents Texto_Anchura As System.Windows.Forms.Label
    Friend WithEvents Texto_Profundidad As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Texto_Altura_Max As System.Windows.Forms.Label
    Friend WithEvents Texto_Altura_Min As System.Windows.Forms.Label
    Friend WithEvents Texto_Distancia_Interior As System.Windows.Forms.Label
    Friend WithEvents Altura_Minima_Zona_Ocupada_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Altura_Maxima_Zona_Ocupada_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Distancia_Pared_Zona_Ocupada_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Texto_Distancia_Exterior As System.Windows.Forms.Label
    Friend WithEvents Distancia_Ventana_Zon_Ocupada_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Pared1_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Pared2_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Pared3_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Pared4_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Nombre_Local_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Presion_Sonora_Max_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents V_Max_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Texto_Nombre_Local As System.Windows.Forms.Label
    Friend WithEvents Texto_Paredes_Exteriores As System.Windows.Forms.Label
    Friend WithEvents PotenciaSonoraMax_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents V_Res_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Texto_Absorpcion As System.Windows.Forms.Label
    Friend WithEvents PotenciaSonora_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PresionSonora_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Presion_Sonora_Unidad As System.Windows.Forms.Label
    Friend WithEvents Potencia_Sonora_Unidad As System.Windows.Forms.Label
    Friend WithEvents AbsorpcionPersonalizada_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents AbsorpcionAlta_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents AbsorpcionMedia_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents AbsorpcionBaja_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Alfa_NumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Acustica As System.Windows.Forms.Label
    Friend WithEvents Alfa_Panel As System.Windows.Forms.Panel
    Friend WithEvents Label_Confort As System.Windows.Forms.Label
    Friend WithEvents Label_ZonaOcupada As System.Windows.Forms.Label
    Friend WithEvents Label_DimensionesLocal As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents VRes_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents VMax_CheckBox As System.Windows.Forms.CheckBox
End Class
