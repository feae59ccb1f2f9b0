<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Seleccionar_Difusor_Retorno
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Seleccionar_Difusor_Retorno))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Productos_TreeView = New System.Windows.Forms.TreeView()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.Descripcion_Label = New System.Windows.Forms.Label()
        Me.Seleccion_Label = New System.Windows.Forms.Label()
        Me.Seleccion_Text = New System.Windows.Forms.Label()
        Me.Aceptar_Button = New System.Windows.Forms.Button()
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExpandirTodosLosNodosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColapsarTodosLosNodosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ValidarSelecciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelarSelecciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.ContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer1.Panel1.Controls.Add(Me.Productos_TreeView)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(631, 469)
        Me.SplitContainer1.SplitterDistance = 242
        Me.SplitContainer1.TabIndex = 0
        '
        'Productos_TreeView
        '
        Me.Productos_TreeView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Productos_TreeView.Location = New System.Drawing.Point(0, 0)
        Me.Productos_TreeView.Name = "Productos_TreeView"
        Me.Productos_TreeView.Size = New System.Drawing.Size(242, 469)
        Me.Productos_TreeView.TabIndex = 3
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer2.Panel1.Controls.Add(Me.PictureBox1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.SplitContainer3)
        Me.SplitContainer2.Size = New System.Drawing.Size(385, 469)
        Me.SplitContainer2.SplitterDistance = 312
        Me.SplitContainer2.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(385, 312)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer3.Panel1.Controls.Add(Me.Descripcion_Label)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer3.Panel2.Controls.Add(Me.Seleccion_Label)
        Me.SplitContainer3.Panel2.Controls.Add(Me.Seleccion_Text)
        Me.SplitContainer3.Panel2.Controls.Add(Me.Aceptar_Button)
        Me.SplitContainer3.Panel2.Controls.Add(Me.Cancelar_Button)
        Me.SplitContainer3.Size = New System.Drawing.Size(385, 153)
        Me.SplitContainer3.SplitterDistance = 98
        Me.SplitContainer3.TabIndex = 0
        '
        'Descripcion_Label
        '
        Me.Descripcion_Label.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Descripcion_Label.Location = New System.Drawing.Point(0, 0)
        Me.Descripcion_Label.Name = "Descripcion_Label"
        Me.Descripcion_Label.Size = New System.Drawing.Size(385, 98)
        Me.Descripcion_Label.TabIndex = 1
        Me.Descripcion_Label.Text = "Descripcion"
        Me.Descripcion_Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Seleccion_Label
        '
        Me.Seleccion_Label.AutoSize = True
        Me.Seleccion_Label.Location = New System.Drawing.Point(80, 18)
        Me.Seleccion_Label.Name = "Seleccion_Label"
        Me.Seleccion_Label.Size = New System.Drawing.Size(39, 13)
        Me.Seleccion_Label.TabIndex = 7
        Me.Seleccion_Label.Text = "Label2"
        '
        'Seleccion_Text
        '
        Me.Seleccion_Text.AutoSize = True
        Me.Seleccion_Text.Location = New System.Drawing.Point(14, 18)
        Me.Seleccion_Text.Name = "Seleccion_Text"
        Me.Seleccion_Text.Size = New System.Drawing.Size(60, 13)
        Me.Seleccion_Text.TabIndex = 6
        Me.Seleccion_Text.Text = "Selección :"
        '
        'Aceptar_Button
        '
        Me.Aceptar_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Aceptar_Button.BackgroundImage = My.Resources.Resources.validar
        Me.Aceptar_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Aceptar_Button.Location = New System.Drawing.Point(343, 14)
        Me.Aceptar_Button.Name = "Aceptar_Button"
        Me.Aceptar_Button.Size = New System.Drawing.Size(27, 22)
        Me.Aceptar_Button.TabIndex = 5
        Me.Aceptar_Button.UseVisualStyleBackColor = True
        '
        'Cancelar_Button
        '
        Me.Cancelar_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancelar_Button.BackgroundImage = My.Resources.Resources.delete
        Me.Cancelar_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Cancelar_Button.Location = New System.Drawing.Point(309, 14)
        Me.Cancelar_Button.Name = "Cancelar_Button"
        Me.Cancelar_Button.Size = New System.Drawing.Size(29, 23)
        Me.Cancelar_Button.TabIndex = 4
        Me.Cancelar_Button.UseVisualStyleBackColor = True
        '
        'ContextMenu
        '
        Me.ContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExpandirTodosLosNodosToolStripMenuItem, Me.ColapsarTodosLosNodosToolStripMenuItem, Me.ToolStripSeparator1, Me.ValidarSelecciónToolStripMenuItem, Me.CancelarSelecciónToolStripMenuItem})
        Me.ContextMenu.Name = "ContextMenuStrip1"
        Me.ContextMenu.Size = New System.Drawing.Size(195, 98)
        '
        'ExpandirTodosLosNodosToolStripMenuItem
        '
        Me.ExpandirTodosLosNodosToolStripMenuItem.Name = "ExpandirTodosLosNodosToolStripMenuItem"
        Me.ExpandirTodosLosNodosToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.ExpandirTodosLosNodosToolStripMenuItem.Text = "Expandir todos los nodos"
        '
        'ColapsarTodosLosNodosToolStripMenuItem
        '
        Me.ColapsarTodosLosNodosToolStripMenuItem.Name = "ColapsarTodosLosNodosToolStripMenuItem"
        Me.ColapsarTodosLosNodosToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.ColapsarTodosLosNodosToolStripMenuItem.Text = "Colapsar todos los nodos"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(191, 6)
        '
        'ValidarSelecciónToolStripMenuItem
        '
        Me.ValidarSelecciónToolStripMenuItem.Image = My.Resources.Resources.validar
        Me.ValidarSelecciónToolStripMenuItem.Name = "ValidarSelecciónToolStripMenuItem"
        Me.ValidarSelecciónToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.ValidarSelecciónToolStripMenuItem.Text = "Validar selección"
        '
        'CancelarSelecciónToolStripMenuItem
        '
        Me.CancelarSelecciónToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.CancelarSelecciónToolStripMenuItem.Name = "CancelarSelecciónToolStripMenuItem"
        Me.CancelarSelecciónToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.CancelarSelecciónToolStripMenuItem.Text = "Cancelar selección"
        '
        'Seleccionar_Difusor_Retorno
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.ClientSize = New System.Drawing.Size(631, 469)
        Me.ContextMenuStrip = Me.ContextMenu
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "Seleccionar_Difusor_Retorno"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.Panel2.PerformLayout()
        Me.SplitContainer3.ResumeLayout(False)
        Me.ContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents Productos_TreeView As System.Windows.Forms.TreeView
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Descripcion_Label As System.Windows.Forms.Label
    Friend WithEvents Seleccion_Label As System.Windows.Forms.Label
    Friend WithEvents Seleccion_Text As System.Windows.Forms.Label
    Friend WithEvents Aceptar_Button As System.Windows.Forms.Button
    Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
    Friend WithEvents ContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExpandirTodosLosNodosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColapsarTodosLosNodosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ValidarSelecciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelarSelecciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
