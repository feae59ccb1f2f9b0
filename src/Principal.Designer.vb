<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Principal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Principal))
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Barra_Herramienta = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Proyecto_ToolStripButton = New System.Windows.Forms.ToolStripSplitButton()
        Me.NuevoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbrirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuardarToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuardarComoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerProyectoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.CambiarLocalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Barra_Imprimir = New System.Windows.Forms.ToolStripSplitButton()
        Me.ImpulsiónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RetornoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ProyectoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EspecificacionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ProyectoCompletoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Parametros_ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.CopyToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.Button_Exporter_Ficom = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.Export_FG = New System.Windows.Forms.ToolStripButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.Ver_local_Button = New System.Windows.Forms.Button()
        Me.Label_Local = New System.Windows.Forms.Label()
        Me.Panel_Local = New System.Windows.Forms.Panel()
        Me.Tab_Local = New System.Windows.Forms.TabControl()
        Me.Tab_Geometria = New System.Windows.Forms.TabPage()
        Me.Tab_Impulsion = New System.Windows.Forms.TabPage()
        Me.Tab_Retorno = New System.Windows.Forms.TabPage()
        Me.PanelProyecto = New System.Windows.Forms.Panel()
        Me.Abrir_Dialog = New System.Windows.Forms.OpenFileDialog()
        Me.Guardar_Dialog = New System.Windows.Forms.SaveFileDialog()
        Me.ExportFicom_Dialog = New System.Windows.Forms.SaveFileDialog()
        Me.Timer_Animacion = New System.Windows.Forms.Timer(Me.components)
        Me.Barra_Herramienta.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.Panel_Local.SuspendLayout()
        Me.Tab_Local.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripMenuItem2.Text = "1"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripMenuItem3.Text = "2"
        '
        'Barra_Herramienta
        '
        Me.Barra_Herramienta.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton3, Me.ToolStripButton2, Me.ToolStripButton1, Me.ToolStripSeparator2, Me.Proyecto_ToolStripButton, Me.ToolStripSeparator1, Me.Barra_Imprimir, Me.ToolStripSeparator3, Me.Parametros_ToolStripButton, Me.PrintToolStripButton, Me.CopyToolStripButton, Me.ToolStripSeparator8, Me.Button_Exporter_Ficom, Me.ToolStripSeparator9, Me.ToolStripButton4, Me.Export_FG})
        Me.Barra_Herramienta.Location = New System.Drawing.Point(0, 0)
        Me.Barra_Herramienta.Name = "Barra_Herramienta"
        Me.Barra_Herramienta.Size = New System.Drawing.Size(1354, 25)
        Me.Barra_Herramienta.TabIndex = 182
        Me.Barra_Herramienta.Text = "ToolStrip1"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "&Save"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "&New"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "&Open"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'Proyecto_ToolStripButton
        '
        Me.Proyecto_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Proyecto_ToolStripButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoToolStripMenuItem, Me.AbrirToolStripMenuItem, Me.GuardarToolStripMenuItem1, Me.GuardarComoToolStripMenuItem1, Me.ToolStripSeparator4, Me.VerProyectoToolStripMenuItem, Me.ToolStripSeparator5, Me.CambiarLocalToolStripMenuItem})
        Me.Proyecto_ToolStripButton.Image = CType(resources.GetObject("Proyecto_ToolStripButton.Image"), System.Drawing.Image)
        Me.Proyecto_ToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Proyecto_ToolStripButton.Name = "Proyecto_ToolStripButton"
        Me.Proyecto_ToolStripButton.Size = New System.Drawing.Size(66, 22)
        Me.Proyecto_ToolStripButton.Text = "Proyecto"
        '
        'NuevoToolStripMenuItem
        '
        Me.NuevoToolStripMenuItem.Name = "NuevoToolStripMenuItem"
        Me.NuevoToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.NuevoToolStripMenuItem.Text = "Nuevo"
        '
        'AbrirToolStripMenuItem
        '
        Me.AbrirToolStripMenuItem.Name = "AbrirToolStripMenuItem"
        Me.AbrirToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.AbrirToolStripMenuItem.Text = "Abrir"
        '
        'GuardarToolStripMenuItem1
        '
        Me.GuardarToolStripMenuItem1.Name = "GuardarToolStripMenuItem1"
        Me.GuardarToolStripMenuItem1.Size = New System.Drawing.Size(141, 22)
        Me.GuardarToolStripMenuItem1.Text = "Guardar"
        '
        'GuardarComoToolStripMenuItem1
        '
        Me.GuardarComoToolStripMenuItem1.Name = "GuardarComoToolStripMenuItem1"
        Me.GuardarComoToolStripMenuItem1.Size = New System.Drawing.Size(141, 22)
        Me.GuardarComoToolStripMenuItem1.Text = "Guardar como"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(138, 6)
        '
        'VerProyectoToolStripMenuItem
        '
        Me.VerProyectoToolStripMenuItem.Name = "VerProyectoToolStripMenuItem"
        Me.VerProyectoToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.VerProyectoToolStripMenuItem.Text = "Ver proyecto"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(138, 6)
        '
        'CambiarLocalToolStripMenuItem
        '
        Me.CambiarLocalToolStripMenuItem.Name = "CambiarLocalToolStripMenuItem"
        Me.CambiarLocalToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.CambiarLocalToolStripMenuItem.Text = "Cambiar local"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'Barra_Imprimir
        '
        Me.Barra_Imprimir.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImpulsiónToolStripMenuItem, Me.RetornoToolStripMenuItem, Me.ToolStripSeparator6, Me.ProyectoToolStripMenuItem, Me.EspecificacionesToolStripMenuItem, Me.ToolStripSeparator7, Me.ProyectoCompletoToolStripMenuItem})
        Me.Barra_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Barra_Imprimir.Name = "Barra_Imprimir"
        Me.Barra_Imprimir.Size = New System.Drawing.Size(45, 22)
        Me.Barra_Imprimir.Text = "&Print"
        '
        'ImpulsiónToolStripMenuItem
        '
        Me.ImpulsiónToolStripMenuItem.Enabled = False
        Me.ImpulsiónToolStripMenuItem.Name = "ImpulsiónToolStripMenuItem"
        Me.ImpulsiónToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.ImpulsiónToolStripMenuItem.Text = "Impulsión"
        '
        'RetornoToolStripMenuItem
        '
        Me.RetornoToolStripMenuItem.Enabled = False
        Me.RetornoToolStripMenuItem.Name = "RetornoToolStripMenuItem"
        Me.RetornoToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.RetornoToolStripMenuItem.Text = "Retorno"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(160, 6)
        '
        'ProyectoToolStripMenuItem
        '
        Me.ProyectoToolStripMenuItem.Name = "ProyectoToolStripMenuItem"
        Me.ProyectoToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.ProyectoToolStripMenuItem.Text = "Proyecto"
        '
        'EspecificacionesToolStripMenuItem
        '
        Me.EspecificacionesToolStripMenuItem.Name = "EspecificacionesToolStripMenuItem"
        Me.EspecificacionesToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.EspecificacionesToolStripMenuItem.Text = "Especificaciones"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(160, 6)
        '
        'ProyectoCompletoToolStripMenuItem
        '
        Me.ProyectoCompletoToolStripMenuItem.Name = "ProyectoCompletoToolStripMenuItem"
        Me.ProyectoCompletoToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.ProyectoCompletoToolStripMenuItem.Text = "Proyecto completo"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'Parametros_ToolStripButton
        '
        Me.Parametros_ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Parametros_ToolStripButton.Image = CType(resources.GetObject("Parametros_ToolStripButton.Image"), System.Drawing.Image)
        Me.Parametros_ToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Parametros_ToolStripButton.Name = "Parametros_ToolStripButton"
        Me.Parametros_ToolStripButton.Size = New System.Drawing.Size(66, 22)
        Me.Parametros_ToolStripButton.Text = "Parámetros"
        '
        'PrintToolStripButton
        '
        Me.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripButton.Image = CType(resources.GetObject("PrintToolStripButton.Image"), System.Drawing.Image)
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintToolStripButton.Text = "&Print"
        Me.PrintToolStripButton.Visible = False
        '
        'CopyToolStripButton
        '
        Me.CopyToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyToolStripButton.Image = CType(resources.GetObject("CopyToolStripButton.Image"), System.Drawing.Image)
        Me.CopyToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyToolStripButton.Name = "CopyToolStripButton"
        Me.CopyToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.CopyToolStripButton.Text = "&Copy"
        Me.CopyToolStripButton.Visible = False
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'Button_Exporter_Ficom
        '
        Me.Button_Exporter_Ficom.Image = My.Resources.Resources.logoOV
        Me.Button_Exporter_Ficom.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button_Exporter_Ficom.Name = "Button_Exporter_Ficom"
        Me.Button_Exporter_Ficom.Size = New System.Drawing.Size(114, 22)
        Me.Button_Exporter_Ficom.Text = "Exporter à FICOM"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = My.Resources.Resources.delete
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(119, 22)
        Me.ToolStripButton4.Text = "Signaler une erreur"
        '
        'Export_FG
        '
        Me.Export_FG.Image = CType(resources.GetObject("Export_FG.Image"), System.Drawing.Image)
        Me.Export_FG.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Export_FG.Name = "Export_FG"
        Me.Export_FG.Size = New System.Drawing.Size(115, 22)
        Me.Export_FG.Text = "Exporter chiffrage"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 25)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel1MinSize = 315
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel_Local)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelProyecto)
        Me.SplitContainer1.Size = New System.Drawing.Size(1354, 678)
        Me.SplitContainer1.SplitterDistance = 362
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 184
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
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
        Me.SplitContainer2.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer2.Size = New System.Drawing.Size(362, 678)
        Me.SplitContainer2.SplitterDistance = 209
        Me.SplitContainer2.TabIndex = 0
        '
        'SplitContainer3
        '
        Me.SplitContainer3.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.IsSplitterFixed = True
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer3.Panel1.Controls.Add(Me.Ver_local_Button)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Label_Local)
        Me.SplitContainer3.Panel1MinSize = 30
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer3.Panel2MinSize = 0
        Me.SplitContainer3.Size = New System.Drawing.Size(362, 209)
        Me.SplitContainer3.SplitterDistance = 30
        Me.SplitContainer3.TabIndex = 0
        '
        'Ver_local_Button
        '
        Me.Ver_local_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ver_local_Button.Location = New System.Drawing.Point(239, 4)
        Me.Ver_local_Button.Name = "Ver_local_Button"
        Me.Ver_local_Button.Size = New System.Drawing.Size(120, 22)
        Me.Ver_local_Button.TabIndex = 2
        Me.Ver_local_Button.Text = "Cambiar"
        Me.Ver_local_Button.UseVisualStyleBackColor = True
        '
        'Label_Local
        '
        Me.Label_Local.AutoSize = True
        Me.Label_Local.Location = New System.Drawing.Point(12, 8)
        Me.Label_Local.Name = "Label_Local"
        Me.Label_Local.Size = New System.Drawing.Size(73, 13)
        Me.Label_Local.TabIndex = 1
        Me.Label_Local.Text = "Label_Local"
        '
        'Panel_Local
        '
        Me.Panel_Local.AutoScroll = True
        Me.Panel_Local.Controls.Add(Me.Tab_Local)
        Me.Panel_Local.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Local.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Local.Name = "Panel_Local"
        Me.Panel_Local.Size = New System.Drawing.Size(987, 678)
        Me.Panel_Local.TabIndex = 1
        '
        'Tab_Local
        '
        Me.Tab_Local.Controls.Add(Me.Tab_Geometria)
        Me.Tab_Local.Controls.Add(Me.Tab_Impulsion)
        Me.Tab_Local.Controls.Add(Me.Tab_Retorno)
        Me.Tab_Local.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab_Local.Location = New System.Drawing.Point(0, 0)
        Me.Tab_Local.Name = "Tab_Local"
        Me.Tab_Local.SelectedIndex = 0
        Me.Tab_Local.Size = New System.Drawing.Size(987, 678)
        Me.Tab_Local.TabIndex = 0
        Me.Tab_Local.Tag = ""
        '
        'Tab_Geometria
        '
        Me.Tab_Geometria.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Geometria.Name = "Tab_Geometria"
        Me.Tab_Geometria.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Geometria.Size = New System.Drawing.Size(979, 652)
        Me.Tab_Geometria.TabIndex = 0
        Me.Tab_Geometria.Text = "Geometría"
        Me.Tab_Geometria.UseVisualStyleBackColor = True
        '
        'Tab_Impulsion
        '
        Me.Tab_Impulsion.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Impulsion.Name = "Tab_Impulsion"
        Me.Tab_Impulsion.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Impulsion.Size = New System.Drawing.Size(990, 652)
        Me.Tab_Impulsion.TabIndex = 1
        Me.Tab_Impulsion.Text = "Impulsión"
        Me.Tab_Impulsion.UseVisualStyleBackColor = True
        '
        'Tab_Retorno
        '
        Me.Tab_Retorno.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Retorno.Name = "Tab_Retorno"
        Me.Tab_Retorno.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Retorno.Size = New System.Drawing.Size(990, 652)
        Me.Tab_Retorno.TabIndex = 2
        Me.Tab_Retorno.Text = "Retorno"
        Me.Tab_Retorno.UseVisualStyleBackColor = True
        '
        'PanelProyecto
        '
        Me.PanelProyecto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelProyecto.Location = New System.Drawing.Point(0, 0)
        Me.PanelProyecto.Name = "PanelProyecto"
        Me.PanelProyecto.Size = New System.Drawing.Size(987, 678)
        Me.PanelProyecto.TabIndex = 0
        '
        'Abrir_Dialog
        '
        '
        'Guardar_Dialog
        '
        '
        'ExportFicom_Dialog
        '
        '
        'Timer_Animacion
        '
        Me.Timer_Animacion.Interval = 15
        '
        'Principal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(1250, 703)
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1370, 672)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Barra_Herramienta)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Principal"
        Me.Text = "e-Flow"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Barra_Herramienta.ResumeLayout(False)
        Me.Barra_Herramienta.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.PerformLayout()
        Me.SplitContainer3.ResumeLayout(False)
        Me.Panel_Local.ResumeLayout(False)
        Me.Tab_Local.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Barra_Herramienta As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Barra_Imprimir As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents RetornoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label_Local As System.Windows.Forms.Label
    Friend WithEvents Panel_Local As System.Windows.Forms.Panel
    Friend WithEvents PanelProyecto As System.Windows.Forms.Panel
    Friend WithEvents Tab_Local As System.Windows.Forms.TabControl
    Friend WithEvents Tab_Geometria As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Impulsion As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Retorno As System.Windows.Forms.TabPage
    Friend WithEvents Abrir_Dialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Guardar_Dialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ImpulsiónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProyectoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ver_local_Button As System.Windows.Forms.Button
    Friend WithEvents Timer_Login As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Proyecto_ToolStripButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents NuevoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AbrirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GuardarToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GuardarComoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerProyectoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CambiarLocalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents EspecificacionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Parametros_ToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator

    Friend WithEvents ProyectoCompletoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button_Exporter_Ficom As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExportFicom_Dialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Timer_Animacion As System.Windows.Forms.Timer
    Friend WithEvents Export_FG As System.Windows.Forms.ToolStripButton
End Class
