<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_SeleccionarLocal
    Inherits System.Windows.Forms.Form

    'Form override dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_SeleccionarLocal))
        Me.ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Ver_ContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SinZonas_ContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConZonas_ContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddZona_ContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddLocal_ContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Borrar_ContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.Subir_ContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Bajar_ContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.Renombrar_ContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.Cortar_ContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Copiar_ContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Pegar_ContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.Validar_ContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimerRename = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.Herramientas_ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.Ver_ToolStrip = New System.Windows.Forms.ToolStripSplitButton()
        Me.SinZonas_ToolStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConZonas_ToolStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddZona_ToolStrip = New System.Windows.Forms.ToolStripButton()
        Me.AddLocal_ToolStrip = New System.Windows.Forms.ToolStripButton()
        Me.Borrar_ToolStrip = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Subir_ToolStrip = New System.Windows.Forms.ToolStripButton()
        Me.Bajar_ToolStrip = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Renombrar_ToolStrip = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.Cortar_ToolStrip = New System.Windows.Forms.ToolStripButton()
        Me.Copiar_ToolStrip = New System.Windows.Forms.ToolStripButton()
        Me.Pegar_ToolStrip = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Validar_ToolStrip = New System.Windows.Forms.ToolStripButton()
        Me.ContextMenu.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.RightToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.Herramientas_ToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenu
        '
        Me.ContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Ver_ContextMenu, Me.ToolStripSeparator6, Me.AddZona_ContextMenu, Me.AddLocal_ContextMenu, Me.Borrar_ContextMenu, Me.ToolStripSeparator7, Me.Subir_ContextMenu, Me.Bajar_ContextMenu, Me.ToolStripSeparator8, Me.Renombrar_ContextMenu, Me.ToolStripSeparator9, Me.Cortar_ContextMenu, Me.Copiar_ContextMenu, Me.Pegar_ContextMenu, Me.ToolStripSeparator10, Me.Validar_ContextMenu})
        Me.ContextMenu.Name = "ContextMenu_Zonas"
        Me.ContextMenu.Size = New System.Drawing.Size(165, 276)
        '
        'Ver_ContextMenu
        '
        Me.Ver_ContextMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SinZonas_ContextMenu, Me.ConZonas_ContextMenu})
        Me.Ver_ContextMenu.Image = My.Resources.Resources.ver
        Me.Ver_ContextMenu.Name = "Ver_ContextMenu"
        Me.Ver_ContextMenu.Size = New System.Drawing.Size(164, 22)
        Me.Ver_ContextMenu.Text = "Ver"
        '
        'SinZonas_ContextMenu
        '
        Me.SinZonas_ContextMenu.Name = "SinZonas_ContextMenu"
        Me.SinZonas_ContextMenu.Size = New System.Drawing.Size(222, 22)
        Me.SinZonas_ContextMenu.Text = "Proyecto sencillo (Sin Zonas)"
        '
        'ConZonas_ContextMenu
        '
        Me.ConZonas_ContextMenu.Name = "ConZonas_ContextMenu"
        Me.ConZonas_ContextMenu.Size = New System.Drawing.Size(222, 22)
        Me.ConZonas_ContextMenu.Text = "Proyecto Con Zonas"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(161, 6)
        '
        'AddZona_ContextMenu
        '
        Me.AddZona_ContextMenu.Image = My.Resources.Resources.zona
        Me.AddZona_ContextMenu.Name = "AddZona_ContextMenu"
        Me.AddZona_ContextMenu.Size = New System.Drawing.Size(164, 22)
        Me.AddZona_ContextMenu.Text = "Añadir Zona"
        '
        'AddLocal_ContextMenu
        '
        Me.AddLocal_ContextMenu.Image = My.Resources.Resources.local
        Me.AddLocal_ContextMenu.Name = "AddLocal_ContextMenu"
        Me.AddLocal_ContextMenu.Size = New System.Drawing.Size(164, 22)
        Me.AddLocal_ContextMenu.Text = "Añadir Local"
        '
        'Borrar_ContextMenu
        '
        Me.Borrar_ContextMenu.Image = CType(resources.GetObject("Borrar_ContextMenu.Image"), System.Drawing.Image)
        Me.Borrar_ContextMenu.Name = "Borrar_ContextMenu"
        Me.Borrar_ContextMenu.Size = New System.Drawing.Size(164, 22)
        Me.Borrar_ContextMenu.Text = "Borrar"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(161, 6)
        '
        'Subir_ContextMenu
        '
        Me.Subir_ContextMenu.Image = My.Resources.Resources.Subir
        Me.Subir_ContextMenu.Name = "Subir_ContextMenu"
        Me.Subir_ContextMenu.Size = New System.Drawing.Size(164, 22)
        Me.Subir_ContextMenu.Text = "Subir"
        '
        'Bajar_ContextMenu
        '
        Me.Bajar_ContextMenu.Image = My.Resources.Resources.Bajar
        Me.Bajar_ContextMenu.Name = "Bajar_ContextMenu"
        Me.Bajar_ContextMenu.Size = New System.Drawing.Size(164, 22)
        Me.Bajar_ContextMenu.Text = "Bajar"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(161, 6)
        '
        'Renombrar_ContextMenu
        '
        Me.Renombrar_ContextMenu.Name = "Renombrar_ContextMenu"
        Me.Renombrar_ContextMenu.Size = New System.Drawing.Size(164, 22)
        Me.Renombrar_ContextMenu.Text = "Renombrar"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(161, 6)
        '
        'Cortar_ContextMenu
        '
        Me.Cortar_ContextMenu.Name = "Cortar_ContextMenu"
        Me.Cortar_ContextMenu.Size = New System.Drawing.Size(164, 22)
        Me.Cortar_ContextMenu.Text = "Cortar"
        '
        'Copiar_ContextMenu
        '
        Me.Copiar_ContextMenu.Name = "Copiar_ContextMenu"
        Me.Copiar_ContextMenu.Size = New System.Drawing.Size(164, 22)
        Me.Copiar_ContextMenu.Text = "Copiar"
        '
        'Pegar_ContextMenu
        '
        Me.Pegar_ContextMenu.Name = "Pegar_ContextMenu"
        Me.Pegar_ContextMenu.Size = New System.Drawing.Size(164, 22)
        Me.Pegar_ContextMenu.Text = "Pegar"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(161, 6)
        '
        'Validar_ContextMenu
        '
        Me.Validar_ContextMenu.Image = My.Resources.Resources.validar
        Me.Validar_ContextMenu.Name = "Validar_ContextMenu"
        Me.Validar_ContextMenu.Size = New System.Drawing.Size(164, 22)
        Me.Validar_ContextMenu.Text = "Validar Selección"
        '
        'TimerRename
        '
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.AutoScroll = True
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.TreeView1)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(355, 300)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        '
        'ToolStripContainer1.RightToolStripPanel
        '
        Me.ToolStripContainer1.RightToolStripPanel.Controls.Add(Me.Herramientas_ToolStrip)
        Me.ToolStripContainer1.Size = New System.Drawing.Size(388, 325)
        Me.ToolStripContainer1.TabIndex = 144
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'TreeView1
        '
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(355, 300)
        Me.TreeView1.TabIndex = 234
        '
        'Herramientas_ToolStrip
        '
        Me.Herramientas_ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        ' .NET lays out a ToolStrip in a vertical ToolStripPanel vertically; Mono keeps it horizontal
        ' and the panel then takes the width of the tree.
        Me.Herramientas_ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.Herramientas_ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Ver_ToolStrip, Me.ToolStripSeparator3, Me.AddZona_ToolStrip, Me.AddLocal_ToolStrip, Me.Borrar_ToolStrip, Me.ToolStripSeparator2, Me.Subir_ToolStrip, Me.Bajar_ToolStrip, Me.ToolStripSeparator5, Me.Renombrar_ToolStrip, Me.ToolStripSeparator4, Me.Cortar_ToolStrip, Me.Copiar_ToolStrip, Me.Pegar_ToolStrip, Me.toolStripSeparator1, Me.Validar_ToolStrip})
        Me.Herramientas_ToolStrip.Location = New System.Drawing.Point(0, 3)
        Me.Herramientas_ToolStrip.Name = "Herramientas_ToolStrip"
        Me.Herramientas_ToolStrip.Size = New System.Drawing.Size(33, 297)
        Me.Herramientas_ToolStrip.TabIndex = 233
        Me.Herramientas_ToolStrip.Text = "ToolStrip1"
        '
        'Ver_ToolStrip
        '
        Me.Ver_ToolStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Ver_ToolStrip.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SinZonas_ToolStrip, Me.ConZonas_ToolStrip})
        Me.Ver_ToolStrip.Image = My.Resources.Resources.ver
        Me.Ver_ToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Ver_ToolStrip.Name = "Ver_ToolStrip"
        Me.Ver_ToolStrip.Size = New System.Drawing.Size(31, 20)
        Me.Ver_ToolStrip.Text = "Ver"
        '
        'SinZonas_ToolStrip
        '
        Me.SinZonas_ToolStrip.Name = "SinZonas_ToolStrip"
        Me.SinZonas_ToolStrip.Size = New System.Drawing.Size(223, 22)
        Me.SinZonas_ToolStrip.Text = "Proyecto sencillo (sin zonas) "
        '
        'ConZonas_ToolStrip
        '
        Me.ConZonas_ToolStrip.Name = "ConZonas_ToolStrip"
        Me.ConZonas_ToolStrip.Size = New System.Drawing.Size(223, 22)
        Me.ConZonas_ToolStrip.Text = "Proyecto con zonas"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(31, 6)
        '
        'AddZona_ToolStrip
        '
        Me.AddZona_ToolStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AddZona_ToolStrip.Image = My.Resources.Resources.zona
        Me.AddZona_ToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AddZona_ToolStrip.Name = "AddZona_ToolStrip"
        Me.AddZona_ToolStrip.Size = New System.Drawing.Size(31, 20)
        Me.AddZona_ToolStrip.Text = "+ Z"
        '
        'AddLocal_ToolStrip
        '
        Me.AddLocal_ToolStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AddLocal_ToolStrip.Image = My.Resources.Resources.local
        Me.AddLocal_ToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AddLocal_ToolStrip.Name = "AddLocal_ToolStrip"
        Me.AddLocal_ToolStrip.Size = New System.Drawing.Size(31, 20)
        Me.AddLocal_ToolStrip.Text = "+ L"
        '
        'Borrar_ToolStrip
        '
        Me.Borrar_ToolStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Borrar_ToolStrip.Image = CType(resources.GetObject("Borrar_ToolStrip.Image"), System.Drawing.Image)
        Me.Borrar_ToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Borrar_ToolStrip.Name = "Borrar_ToolStrip"
        Me.Borrar_ToolStrip.Size = New System.Drawing.Size(31, 20)
        Me.Borrar_ToolStrip.Text = "-"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(31, 6)
        '
        'Subir_ToolStrip
        '
        Me.Subir_ToolStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Subir_ToolStrip.Font = New System.Drawing.Font("Wingdings 3", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Subir_ToolStrip.Image = My.Resources.Resources.Subir
        Me.Subir_ToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Subir_ToolStrip.Name = "Subir_ToolStrip"
        Me.Subir_ToolStrip.Size = New System.Drawing.Size(31, 20)
        Me.Subir_ToolStrip.Text = "h"
        Me.Subir_ToolStrip.ToolTipText = "h"
        '
        'Bajar_ToolStrip
        '
        Me.Bajar_ToolStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Bajar_ToolStrip.Font = New System.Drawing.Font("Wingdings 3", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Bajar_ToolStrip.Image = My.Resources.Resources.Bajar
        Me.Bajar_ToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Bajar_ToolStrip.Name = "Bajar_ToolStrip"
        Me.Bajar_ToolStrip.Size = New System.Drawing.Size(31, 20)
        Me.Bajar_ToolStrip.Text = "i"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(31, 6)
        '
        'Renombrar_ToolStrip
        '
        Me.Renombrar_ToolStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Renombrar_ToolStrip.Image = CType(resources.GetObject("Renombrar_ToolStrip.Image"), System.Drawing.Image)
        Me.Renombrar_ToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Renombrar_ToolStrip.Name = "Renombrar_ToolStrip"
        Me.Renombrar_ToolStrip.Size = New System.Drawing.Size(31, 17)
        Me.Renombrar_ToolStrip.Text = "R"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(31, 6)
        '
        'Cortar_ToolStrip
        '
        Me.Cortar_ToolStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Cortar_ToolStrip.Image = CType(resources.GetObject("Cortar_ToolStrip.Image"), System.Drawing.Image)
        Me.Cortar_ToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Cortar_ToolStrip.Name = "Cortar_ToolStrip"
        Me.Cortar_ToolStrip.Size = New System.Drawing.Size(31, 20)
        Me.Cortar_ToolStrip.Text = "C&ut"
        '
        'Copiar_ToolStrip
        '
        Me.Copiar_ToolStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Copiar_ToolStrip.Image = CType(resources.GetObject("Copiar_ToolStrip.Image"), System.Drawing.Image)
        Me.Copiar_ToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Copiar_ToolStrip.Name = "Copiar_ToolStrip"
        Me.Copiar_ToolStrip.Size = New System.Drawing.Size(31, 20)
        Me.Copiar_ToolStrip.Text = "&Copy"
        '
        'Pegar_ToolStrip
        '
        Me.Pegar_ToolStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Pegar_ToolStrip.Image = CType(resources.GetObject("Pegar_ToolStrip.Image"), System.Drawing.Image)
        Me.Pegar_ToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Pegar_ToolStrip.Name = "Pegar_ToolStrip"
        Me.Pegar_ToolStrip.Size = New System.Drawing.Size(31, 20)
        Me.Pegar_ToolStrip.Text = "&Paste"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(31, 6)
        '
        'Validar_ToolStrip
        '
        Me.Validar_ToolStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Validar_ToolStrip.Image = My.Resources.Resources.validar
        Me.Validar_ToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Validar_ToolStrip.Name = "Validar_ToolStrip"
        Me.Validar_ToolStrip.Size = New System.Drawing.Size(23, 20)
        Me.Validar_ToolStrip.Text = "V"
        '
        'Form_SeleccionarLocal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(388, 325)
        Me.ControlBox = False
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Form_SeleccionarLocal"
        Me.ContextMenu.ResumeLayout(False)
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.RightToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.RightToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.Herramientas_ToolStrip.ResumeLayout(False)
        Me.Herramientas_ToolStrip.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TimerRename As System.Windows.Forms.Timer
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents Herramientas_ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents Ver_ToolStrip As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents SinZonas_ToolStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConZonas_ToolStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddZona_ToolStrip As System.Windows.Forms.ToolStripButton
    Friend WithEvents AddLocal_ToolStrip As System.Windows.Forms.ToolStripButton
    Friend WithEvents Borrar_ToolStrip As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Subir_ToolStrip As System.Windows.Forms.ToolStripButton
    Friend WithEvents Bajar_ToolStrip As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Renombrar_ToolStrip As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Cortar_ToolStrip As System.Windows.Forms.ToolStripButton
    Friend WithEvents Copiar_ToolStrip As System.Windows.Forms.ToolStripButton
    Friend WithEvents Pegar_ToolStrip As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Validar_ToolStrip As System.Windows.Forms.ToolStripButton
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Ver_ContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SinZonas_ContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConZonas_ContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddZona_ContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddLocal_ContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Borrar_ContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Subir_ContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Bajar_ContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Renombrar_ContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Cortar_ContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Copiar_ContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Pegar_ContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Validar_ContextMenu As System.Windows.Forms.ToolStripMenuItem
End Class
