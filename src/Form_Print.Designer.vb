<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Print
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Print))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox_Velocidad = New System.Windows.Forms.GroupBox()
        Me.RadioButton_Vmax = New System.Windows.Forms.RadioButton()
        Me.RadioButton_Vres = New System.Windows.Forms.RadioButton()
        Me.Unidad_GroupBox = New System.Windows.Forms.GroupBox()
        Me.NR_RadioButton = New System.Windows.Forms.RadioButton()
        Me.dBA_RadioButton = New System.Windows.Forms.RadioButton()
        Me.Label_TituloPreferencias = New System.Windows.Forms.Label()
        Me.TipoInforme_GroupBox = New System.Windows.Forms.GroupBox()
        Me.InformeAmpliado_RadioButton = New System.Windows.Forms.RadioButton()
        Me.InformeNormal_RadioButon = New System.Windows.Forms.RadioButton()
        Me.GroupBox_Proyecto = New System.Windows.Forms.GroupBox()
        Me.CheckBox_Listado = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Proyecto = New System.Windows.Forms.CheckBox()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.Label_TituloLocales = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.Button_Imprimir = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button_Deseleccionar_Todo = New System.Windows.Forms.Button()
        Me.Button_Seleccionar_Todo = New System.Windows.Forms.Button()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox_Velocidad.SuspendLayout()
        Me.Unidad_GroupBox.SuspendLayout()
        Me.TipoInforme_GroupBox.SuspendLayout()
        Me.GroupBox_Proyecto.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox_Velocidad)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Unidad_GroupBox)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label_TituloPreferencias)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TipoInforme_GroupBox)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox_Proyecto)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(726, 535)
        Me.SplitContainer1.SplitterDistance = 153
        Me.SplitContainer1.TabIndex = 1
        '
        'GroupBox_Velocidad
        '
        Me.GroupBox_Velocidad.Controls.Add(Me.RadioButton_Vmax)
        Me.GroupBox_Velocidad.Controls.Add(Me.RadioButton_Vres)
        Me.GroupBox_Velocidad.ForeColor = System.Drawing.Color.Black
        Me.GroupBox_Velocidad.Location = New System.Drawing.Point(508, 43)
        Me.GroupBox_Velocidad.Name = "GroupBox_Velocidad"
        Me.GroupBox_Velocidad.Size = New System.Drawing.Size(186, 96)
        Me.GroupBox_Velocidad.TabIndex = 16
        Me.GroupBox_Velocidad.TabStop = False
        Me.GroupBox_Velocidad.Text = "Velocidad"
        '
        'RadioButton_Vmax
        '
        Me.RadioButton_Vmax.AutoSize = True
        Me.RadioButton_Vmax.Location = New System.Drawing.Point(14, 61)
        Me.RadioButton_Vmax.Name = "RadioButton_Vmax"
        Me.RadioButton_Vmax.Size = New System.Drawing.Size(110, 17)
        Me.RadioButton_Vmax.TabIndex = 1
        Me.RadioButton_Vmax.TabStop = True
        Me.RadioButton_Vmax.Text = "Velocidad máxima"
        Me.RadioButton_Vmax.UseVisualStyleBackColor = True
        '
        'RadioButton_Vres
        '
        Me.RadioButton_Vres.AutoSize = True
        Me.RadioButton_Vres.Location = New System.Drawing.Point(14, 28)
        Me.RadioButton_Vres.Name = "RadioButton_Vres"
        Me.RadioButton_Vres.Size = New System.Drawing.Size(111, 17)
        Me.RadioButton_Vres.TabIndex = 0
        Me.RadioButton_Vres.TabStop = True
        Me.RadioButton_Vres.Text = "Velocidad residual"
        Me.RadioButton_Vres.UseVisualStyleBackColor = True
        '
        'Unidad_GroupBox
        '
        Me.Unidad_GroupBox.Controls.Add(Me.NR_RadioButton)
        Me.Unidad_GroupBox.Controls.Add(Me.dBA_RadioButton)
        Me.Unidad_GroupBox.ForeColor = System.Drawing.Color.Black
        Me.Unidad_GroupBox.Location = New System.Drawing.Point(359, 43)
        Me.Unidad_GroupBox.Name = "Unidad_GroupBox"
        Me.Unidad_GroupBox.Size = New System.Drawing.Size(132, 96)
        Me.Unidad_GroupBox.TabIndex = 15
        Me.Unidad_GroupBox.TabStop = False
        Me.Unidad_GroupBox.Text = "Unidad sonora"
        '
        'NR_RadioButton
        '
        Me.NR_RadioButton.AutoSize = True
        Me.NR_RadioButton.Location = New System.Drawing.Point(14, 60)
        Me.NR_RadioButton.Name = "NR_RadioButton"
        Me.NR_RadioButton.Size = New System.Drawing.Size(41, 17)
        Me.NR_RadioButton.TabIndex = 1
        Me.NR_RadioButton.TabStop = True
        Me.NR_RadioButton.Text = "NR"
        Me.NR_RadioButton.UseVisualStyleBackColor = True
        '
        'dBA_RadioButton
        '
        Me.dBA_RadioButton.AutoSize = True
        Me.dBA_RadioButton.Location = New System.Drawing.Point(14, 25)
        Me.dBA_RadioButton.Name = "dBA_RadioButton"
        Me.dBA_RadioButton.Size = New System.Drawing.Size(51, 17)
        Me.dBA_RadioButton.TabIndex = 0
        Me.dBA_RadioButton.TabStop = True
        Me.dBA_RadioButton.Text = "dB(A)"
        Me.dBA_RadioButton.UseVisualStyleBackColor = True
        '
        'Label_TituloPreferencias
        '
        Me.Label_TituloPreferencias.AutoSize = True
        Me.Label_TituloPreferencias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TituloPreferencias.Location = New System.Drawing.Point(12, 12)
        Me.Label_TituloPreferencias.Name = "Label_TituloPreferencias"
        Me.Label_TituloPreferencias.Size = New System.Drawing.Size(153, 13)
        Me.Label_TituloPreferencias.TabIndex = 14
        Me.Label_TituloPreferencias.Text = "Preferencias de impresión"
        '
        'TipoInforme_GroupBox
        '
        Me.TipoInforme_GroupBox.Controls.Add(Me.InformeAmpliado_RadioButton)
        Me.TipoInforme_GroupBox.Controls.Add(Me.InformeNormal_RadioButon)
        Me.TipoInforme_GroupBox.ForeColor = System.Drawing.Color.Black
        Me.TipoInforme_GroupBox.Location = New System.Drawing.Point(180, 43)
        Me.TipoInforme_GroupBox.Name = "TipoInforme_GroupBox"
        Me.TipoInforme_GroupBox.Size = New System.Drawing.Size(163, 96)
        Me.TipoInforme_GroupBox.TabIndex = 12
        Me.TipoInforme_GroupBox.TabStop = False
        Me.TipoInforme_GroupBox.Text = "Tipo de informe"
        '
        'InformeAmpliado_RadioButton
        '
        Me.InformeAmpliado_RadioButton.AutoSize = True
        Me.InformeAmpliado_RadioButton.Location = New System.Drawing.Point(14, 65)
        Me.InformeAmpliado_RadioButton.Name = "InformeAmpliado_RadioButton"
        Me.InformeAmpliado_RadioButton.Size = New System.Drawing.Size(105, 17)
        Me.InformeAmpliado_RadioButton.TabIndex = 1
        Me.InformeAmpliado_RadioButton.TabStop = True
        Me.InformeAmpliado_RadioButton.Text = "Informe ampliado"
        Me.InformeAmpliado_RadioButton.UseVisualStyleBackColor = True
        '
        'InformeNormal_RadioButon
        '
        Me.InformeNormal_RadioButon.AutoSize = True
        Me.InformeNormal_RadioButon.Location = New System.Drawing.Point(14, 33)
        Me.InformeNormal_RadioButon.Name = "InformeNormal_RadioButon"
        Me.InformeNormal_RadioButon.Size = New System.Drawing.Size(94, 17)
        Me.InformeNormal_RadioButon.TabIndex = 0
        Me.InformeNormal_RadioButon.TabStop = True
        Me.InformeNormal_RadioButon.Text = "Informe normal"
        Me.InformeNormal_RadioButon.UseVisualStyleBackColor = True
        '
        'GroupBox_Proyecto
        '
        Me.GroupBox_Proyecto.Controls.Add(Me.CheckBox_Listado)
        Me.GroupBox_Proyecto.Controls.Add(Me.CheckBox_Proyecto)
        Me.GroupBox_Proyecto.ForeColor = System.Drawing.Color.Black
        Me.GroupBox_Proyecto.Location = New System.Drawing.Point(9, 43)
        Me.GroupBox_Proyecto.Name = "GroupBox_Proyecto"
        Me.GroupBox_Proyecto.Size = New System.Drawing.Size(156, 95)
        Me.GroupBox_Proyecto.TabIndex = 11
        Me.GroupBox_Proyecto.TabStop = False
        Me.GroupBox_Proyecto.Text = "Impresión del proyecto"
        '
        'CheckBox_Listado
        '
        Me.CheckBox_Listado.AutoSize = True
        Me.CheckBox_Listado.Location = New System.Drawing.Point(12, 68)
        Me.CheckBox_Listado.Name = "CheckBox_Listado"
        Me.CheckBox_Listado.Size = New System.Drawing.Size(114, 17)
        Me.CheckBox_Listado.TabIndex = 1
        Me.CheckBox_Listado.Text = "Listado de material"
        Me.CheckBox_Listado.UseVisualStyleBackColor = True
        '
        'CheckBox_Proyecto
        '
        Me.CheckBox_Proyecto.AutoSize = True
        Me.CheckBox_Proyecto.Location = New System.Drawing.Point(12, 32)
        Me.CheckBox_Proyecto.Name = "CheckBox_Proyecto"
        Me.CheckBox_Proyecto.Size = New System.Drawing.Size(132, 17)
        Me.CheckBox_Proyecto.TabIndex = 0
        Me.CheckBox_Proyecto.Text = "Resumen del proyecto"
        Me.CheckBox_Proyecto.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer2.IsSplitterFixed = True
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.SplitContainer3)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainer2.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitContainer2.Size = New System.Drawing.Size(726, 378)
        Me.SplitContainer2.SplitterDistance = 333
        Me.SplitContainer2.TabIndex = 2
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer3.IsSplitterFixed = True
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.Label_TituloLocales)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.DataGridView1)
        Me.SplitContainer3.Size = New System.Drawing.Size(726, 333)
        Me.SplitContainer3.SplitterDistance = 32
        Me.SplitContainer3.TabIndex = 2
        '
        'Label_TituloLocales
        '
        Me.Label_TituloLocales.AutoSize = True
        Me.Label_TituloLocales.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TituloLocales.Location = New System.Drawing.Point(12, 8)
        Me.Label_TituloLocales.Name = "Label_TituloLocales"
        Me.Label_TituloLocales.Size = New System.Drawing.Size(108, 13)
        Me.Label_TituloLocales.TabIndex = 15
        Me.Label_TituloLocales.Text = "Locales a imprimir"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(726, 297)
        Me.DataGridView1.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Cancelar_Button)
        Me.GroupBox2.Controls.Add(Me.Button_Imprimir)
        Me.GroupBox2.Location = New System.Drawing.Point(601, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(122, 38)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        '
        'Cancelar_Button
        '
        Me.Cancelar_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancelar_Button.BackgroundImage = My.Resources.Resources.delete
        Me.Cancelar_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Cancelar_Button.Location = New System.Drawing.Point(6, 10)
        Me.Cancelar_Button.Name = "Cancelar_Button"
        Me.Cancelar_Button.Size = New System.Drawing.Size(29, 23)
        Me.Cancelar_Button.TabIndex = 4
        Me.Cancelar_Button.UseVisualStyleBackColor = True
        '
        'Button_Imprimir
        '
        Me.Button_Imprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Imprimir.Location = New System.Drawing.Point(41, 10)
        Me.Button_Imprimir.Name = "Button_Imprimir"
        Me.Button_Imprimir.Size = New System.Drawing.Size(75, 23)
        Me.Button_Imprimir.TabIndex = 1
        Me.Button_Imprimir.Text = "Imprimir"
        Me.Button_Imprimir.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button_Deseleccionar_Todo)
        Me.GroupBox1.Controls.Add(Me.Button_Seleccionar_Todo)
        Me.GroupBox1.Location = New System.Drawing.Point(3, -1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(258, 38)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'Button_Deseleccionar_Todo
        '
        Me.Button_Deseleccionar_Todo.Location = New System.Drawing.Point(118, 10)
        Me.Button_Deseleccionar_Todo.Name = "Button_Deseleccionar_Todo"
        Me.Button_Deseleccionar_Todo.Size = New System.Drawing.Size(132, 23)
        Me.Button_Deseleccionar_Todo.TabIndex = 5
        Me.Button_Deseleccionar_Todo.Text = "Deseleccionar todo"
        Me.Button_Deseleccionar_Todo.UseVisualStyleBackColor = True
        '
        'Button_Seleccionar_Todo
        '
        Me.Button_Seleccionar_Todo.Location = New System.Drawing.Point(6, 10)
        Me.Button_Seleccionar_Todo.Name = "Button_Seleccionar_Todo"
        Me.Button_Seleccionar_Todo.Size = New System.Drawing.Size(106, 23)
        Me.Button_Seleccionar_Todo.TabIndex = 4
        Me.Button_Seleccionar_Todo.Text = "Seleccionar todo"
        Me.Button_Seleccionar_Todo.UseVisualStyleBackColor = True
        '
        'Form_Print
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(726, 535)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form_Print"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Imprimir proyecto completo"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox_Velocidad.ResumeLayout(False)
        Me.GroupBox_Velocidad.PerformLayout()
        Me.Unidad_GroupBox.ResumeLayout(False)
        Me.Unidad_GroupBox.PerformLayout()
        Me.TipoInforme_GroupBox.ResumeLayout(False)
        Me.TipoInforme_GroupBox.PerformLayout()
        Me.GroupBox_Proyecto.ResumeLayout(False)
        Me.GroupBox_Proyecto.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.PerformLayout()
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents Button_Imprimir As System.Windows.Forms.Button
    Friend WithEvents GroupBox_Proyecto As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_Listado As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Proyecto As System.Windows.Forms.CheckBox
    Friend WithEvents TipoInforme_GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents InformeAmpliado_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents InformeNormal_RadioButon As System.Windows.Forms.RadioButton
    Friend WithEvents Label_TituloPreferencias As System.Windows.Forms.Label
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label_TituloLocales As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_Deseleccionar_Todo As System.Windows.Forms.Button
    Friend WithEvents Button_Seleccionar_Todo As System.Windows.Forms.Button
    Friend WithEvents Unidad_GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents NR_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents dBA_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox_Velocidad As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_Vmax As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Vres As System.Windows.Forms.RadioButton
End Class
