Partial Class Form_Retorno
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Cancelar_Button = New System.Windows.Forms.Button()
        Me.SeleccionarDifusor_Button = New System.Windows.Forms.Button()
        Me.Panel_Medidas = New System.Windows.Forms.Panel()
        Me.Panel_Acustico = New System.Windows.Forms.Panel()
        Me.Label_LpUnidad = New System.Windows.Forms.Label()
        Me.Label_ValorLp = New System.Windows.Forms.Label()
        Me.Label_LwUnidad = New System.Windows.Forms.Label()
        Me.Label_ValorLw = New System.Windows.Forms.Label()
        Me.Label_Lp = New System.Windows.Forms.Label()
        Me.Label_Lw = New System.Windows.Forms.Label()
        Me.Compuerta_ComboBox = New System.Windows.Forms.ComboBox()
        Me.Filtro_Label = New System.Windows.Forms.Label()
        Me.Filtro_ComboBox = New System.Windows.Forms.ComboBox()
        Me.Plenum_Label = New System.Windows.Forms.Label()
        Me.Plenum_ComboBox = New System.Windows.Forms.ComboBox()
        Me.Compuerta_Label = New System.Windows.Forms.Label()
        Me.Label_DeltaPUnidad = New System.Windows.Forms.Label()
        Me.Label_ValordP = New System.Windows.Forms.Label()
        Me.Label_TextoComentario = New System.Windows.Forms.Label()
        Me.Label_DeltaP = New System.Windows.Forms.Label()
        Me.Label_Ak = New System.Windows.Forms.Label()
        Me.Label_Q0 = New System.Windows.Forms.Label()
        Me.Label_vk = New System.Windows.Forms.Label()
        Me.Calc_Vk_Label = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Calc_Ak_Label = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Calc_QporDif_Label = New System.Windows.Forms.Label()
        Me.Label_Resultados = New System.Windows.Forms.Label()
        Me.Label_BIM = New System.Windows.Forms.Label()
        Me.BIM_ListView = New System.Windows.Forms.ListView()
        Me.Thumbnails_FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label_FichaTecnica = New System.Windows.Forms.Label()
        Me.REF2 = New System.Windows.Forms.Label()
        Me.FichaTecnica_ListView = New System.Windows.Forms.ListView()
        Me.Ampliar_Foto_button = New System.Windows.Forms.Label()
        Me.Especificacion_Label = New System.Windows.Forms.Label()
        Me.Imagen_PictureBox = New System.Windows.Forms.PictureBox()
        Me.Label_DetallesProducto = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Numero_UTE_NumericUpDown = New System.Windows.Forms.NumericUpDown()
        Me.Altura_NumericUpDown = New System.Windows.Forms.NumericUpDown()
        Me.Panel_Altura = New System.Windows.Forms.Panel()
        Me.UnidadAltura_Label = New System.Windows.Forms.Label()
        Me.Altura_Texto_Label = New System.Windows.Forms.Label()
        Me.Altura_Nominal_ComboBox = New System.Windows.Forms.ComboBox()
        Me.Label_AlturaInstalacion = New System.Windows.Forms.Label()
        Me.Titulo_Uds_Cantidad = New System.Windows.Forms.Label()
        Me.Titulo_Cantidad = New System.Windows.Forms.Label()
        Me.UnidadLongitud_Label = New System.Windows.Forms.Label()
        Me.Longitud_Label = New System.Windows.Forms.Label()
        Me.Longitud_Nominal_ComboBox = New System.Windows.Forms.ComboBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Articulo_Panel = New System.Windows.Forms.Panel()
        Me.Label_Carrito = New System.Windows.Forms.Label()
        Me.DefinirProductoOV_Button = New System.Windows.Forms.Button()
        Me.Carrito_Pb = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Referencia_Label = New System.Windows.Forms.Label()
        Me.Texto_Referencia_Difusor = New System.Windows.Forms.Label()
        Me.CaudalImpulsion_Label = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Q_Retorno_TextBox = New System.Windows.Forms.TextBox()
        Me.Label_Caudal = New System.Windows.Forms.Label()
        Me.Label_Difusor = New System.Windows.Forms.Label()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel_Medidas.SuspendLayout()
        Me.Panel_Acustico.SuspendLayout()
        CType(Me.Imagen_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Numero_UTE_NumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Altura_NumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Altura.SuspendLayout()
        Me.Articulo_Panel.SuspendLayout()
        CType(Me.Carrito_Pb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Cancelar_Button
        '
        Me.Cancelar_Button.BackgroundImage = My.Resources.Resources.delete
        Me.Cancelar_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Cancelar_Button.Location = New System.Drawing.Point(646, 31)
        Me.Cancelar_Button.Name = "Cancelar_Button"
        Me.Cancelar_Button.Size = New System.Drawing.Size(28, 28)
        Me.Cancelar_Button.TabIndex = 179
        Me.Cancelar_Button.UseVisualStyleBackColor = True
        '
        'SeleccionarDifusor_Button
        '
        Me.SeleccionarDifusor_Button.BackgroundImage = My.Resources.Resources.ver
        Me.SeleccionarDifusor_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.SeleccionarDifusor_Button.Location = New System.Drawing.Point(616, 31)
        Me.SeleccionarDifusor_Button.Name = "SeleccionarDifusor_Button"
        Me.SeleccionarDifusor_Button.Size = New System.Drawing.Size(28, 28)
        Me.SeleccionarDifusor_Button.TabIndex = 175
        Me.SeleccionarDifusor_Button.UseVisualStyleBackColor = True
        '
        'Panel_Medidas
        '
        Me.Panel_Medidas.Controls.Add(Me.Panel_Acustico)
        Me.Panel_Medidas.Controls.Add(Me.Compuerta_ComboBox)
        Me.Panel_Medidas.Controls.Add(Me.Filtro_Label)
        Me.Panel_Medidas.Controls.Add(Me.Filtro_ComboBox)
        Me.Panel_Medidas.Controls.Add(Me.Plenum_Label)
        Me.Panel_Medidas.Controls.Add(Me.Plenum_ComboBox)
        Me.Panel_Medidas.Controls.Add(Me.Compuerta_Label)
        Me.Panel_Medidas.Controls.Add(Me.Label_DeltaPUnidad)
        Me.Panel_Medidas.Controls.Add(Me.Label_ValordP)
        Me.Panel_Medidas.Controls.Add(Me.Label_TextoComentario)
        Me.Panel_Medidas.Controls.Add(Me.Label_DeltaP)
        Me.Panel_Medidas.Controls.Add(Me.Label_Ak)
        Me.Panel_Medidas.Controls.Add(Me.Label_Q0)
        Me.Panel_Medidas.Controls.Add(Me.Label_vk)
        Me.Panel_Medidas.Controls.Add(Me.Calc_Vk_Label)
        Me.Panel_Medidas.Controls.Add(Me.Label38)
        Me.Panel_Medidas.Controls.Add(Me.Label8)
        Me.Panel_Medidas.Controls.Add(Me.Calc_Ak_Label)
        Me.Panel_Medidas.Controls.Add(Me.Label9)
        Me.Panel_Medidas.Controls.Add(Me.Calc_QporDif_Label)
        Me.Panel_Medidas.Controls.Add(Me.Label_Resultados)
        Me.Panel_Medidas.Controls.Add(Me.Label_BIM)
        Me.Panel_Medidas.Controls.Add(Me.BIM_ListView)
        Me.Panel_Medidas.Controls.Add(Me.Thumbnails_FlowLayoutPanel)
        Me.Panel_Medidas.Controls.Add(Me.Label_FichaTecnica)
        Me.Panel_Medidas.Controls.Add(Me.REF2)
        Me.Panel_Medidas.Controls.Add(Me.FichaTecnica_ListView)
        Me.Panel_Medidas.Controls.Add(Me.Ampliar_Foto_button)
        Me.Panel_Medidas.Controls.Add(Me.Especificacion_Label)
        Me.Panel_Medidas.Controls.Add(Me.Imagen_PictureBox)
        Me.Panel_Medidas.Controls.Add(Me.Label_DetallesProducto)
        Me.Panel_Medidas.Controls.Add(Me.Label1)
        Me.Panel_Medidas.Controls.Add(Me.Numero_UTE_NumericUpDown)
        Me.Panel_Medidas.Controls.Add(Me.Altura_NumericUpDown)
        Me.Panel_Medidas.Controls.Add(Me.Panel_Altura)
        Me.Panel_Medidas.Controls.Add(Me.Label_AlturaInstalacion)
        Me.Panel_Medidas.Controls.Add(Me.Titulo_Uds_Cantidad)
        Me.Panel_Medidas.Controls.Add(Me.Titulo_Cantidad)
        Me.Panel_Medidas.Controls.Add(Me.UnidadLongitud_Label)
        Me.Panel_Medidas.Controls.Add(Me.Longitud_Label)
        Me.Panel_Medidas.Controls.Add(Me.Longitud_Nominal_ComboBox)
        Me.Panel_Medidas.Controls.Add(Me.ShapeContainer1)
        Me.Panel_Medidas.Location = New System.Drawing.Point(-3, 61)
        Me.Panel_Medidas.Name = "Panel_Medidas"
        Me.Panel_Medidas.Size = New System.Drawing.Size(902, 502)
        Me.Panel_Medidas.TabIndex = 171
        '
        'Panel_Acustico
        '
        Me.Panel_Acustico.Controls.Add(Me.Label_LpUnidad)
        Me.Panel_Acustico.Controls.Add(Me.Label_ValorLp)
        Me.Panel_Acustico.Controls.Add(Me.Label_LwUnidad)
        Me.Panel_Acustico.Controls.Add(Me.Label_ValorLw)
        Me.Panel_Acustico.Controls.Add(Me.Label_Lp)
        Me.Panel_Acustico.Controls.Add(Me.Label_Lw)
        Me.Panel_Acustico.Location = New System.Drawing.Point(521, 221)
        Me.Panel_Acustico.Name = "Panel_Acustico"
        Me.Panel_Acustico.Size = New System.Drawing.Size(344, 57)
        Me.Panel_Acustico.TabIndex = 455
        '
        'Label_LpUnidad
        '
        Me.Label_LpUnidad.AutoSize = True
        Me.Label_LpUnidad.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_LpUnidad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_LpUnidad.Location = New System.Drawing.Point(292, 32)
        Me.Label_LpUnidad.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_LpUnidad.Name = "Label_LpUnidad"
        Me.Label_LpUnidad.Size = New System.Drawing.Size(40, 13)
        Me.Label_LpUnidad.TabIndex = 446
        Me.Label_LpUnidad.Text = "dB(A)"
        '
        'Label_ValorLp
        '
        Me.Label_ValorLp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ValorLp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_ValorLp.Location = New System.Drawing.Point(157, 32)
        Me.Label_ValorLp.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_ValorLp.Name = "Label_ValorLp"
        Me.Label_ValorLp.Size = New System.Drawing.Size(134, 13)
        Me.Label_ValorLp.TabIndex = 447
        Me.Label_ValorLp.Text = "-"
        Me.Label_ValorLp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_LwUnidad
        '
        Me.Label_LwUnidad.AutoSize = True
        Me.Label_LwUnidad.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_LwUnidad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_LwUnidad.Location = New System.Drawing.Point(292, 4)
        Me.Label_LwUnidad.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_LwUnidad.Name = "Label_LwUnidad"
        Me.Label_LwUnidad.Size = New System.Drawing.Size(40, 13)
        Me.Label_LwUnidad.TabIndex = 444
        Me.Label_LwUnidad.Text = "dB(A)"
        '
        'Label_ValorLw
        '
        Me.Label_ValorLw.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ValorLw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_ValorLw.Location = New System.Drawing.Point(157, 4)
        Me.Label_ValorLw.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_ValorLw.Name = "Label_ValorLw"
        Me.Label_ValorLw.Size = New System.Drawing.Size(134, 13)
        Me.Label_ValorLw.TabIndex = 445
        Me.Label_ValorLw.Text = "-"
        Me.Label_ValorLw.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_Lp
        '
        Me.Label_Lp.AutoSize = True
        Me.Label_Lp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Lp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Lp.Location = New System.Drawing.Point(6, 32)
        Me.Label_Lp.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Lp.Name = "Label_Lp"
        Me.Label_Lp.Size = New System.Drawing.Size(20, 13)
        Me.Label_Lp.TabIndex = 440
        Me.Label_Lp.Text = "Lp"
        '
        'Label_Lw
        '
        Me.Label_Lw.AutoSize = True
        Me.Label_Lw.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Lw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Lw.Location = New System.Drawing.Point(6, 4)
        Me.Label_Lw.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Lw.Name = "Label_Lw"
        Me.Label_Lw.Size = New System.Drawing.Size(22, 13)
        Me.Label_Lw.TabIndex = 439
        Me.Label_Lw.Text = "Lw"
        '
        'Compuerta_ComboBox
        '
        Me.Compuerta_ComboBox.DropDownWidth = 300
        Me.Compuerta_ComboBox.FormattingEnabled = True
        Me.Compuerta_ComboBox.Location = New System.Drawing.Point(358, 54)
        Me.Compuerta_ComboBox.Name = "Compuerta_ComboBox"
        Me.Compuerta_ComboBox.Size = New System.Drawing.Size(64, 21)
        Me.Compuerta_ComboBox.TabIndex = 454
        '
        'Filtro_Label
        '
        Me.Filtro_Label.AutoSize = True
        Me.Filtro_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Filtro_Label.Location = New System.Drawing.Point(608, 59)
        Me.Filtro_Label.Name = "Filtro_Label"
        Me.Filtro_Label.Size = New System.Drawing.Size(35, 13)
        Me.Filtro_Label.TabIndex = 453
        Me.Filtro_Label.Text = "Filtro"
        '
        'Filtro_ComboBox
        '
        Me.Filtro_ComboBox.DropDownWidth = 300
        Me.Filtro_ComboBox.FormattingEnabled = True
        Me.Filtro_ComboBox.Location = New System.Drawing.Point(649, 54)
        Me.Filtro_ComboBox.Name = "Filtro_ComboBox"
        Me.Filtro_ComboBox.Size = New System.Drawing.Size(60, 21)
        Me.Filtro_ComboBox.TabIndex = 452
        '
        'Plenum_Label
        '
        Me.Plenum_Label.AutoSize = True
        Me.Plenum_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Plenum_Label.Location = New System.Drawing.Point(457, 58)
        Me.Plenum_Label.Name = "Plenum_Label"
        Me.Plenum_Label.Size = New System.Drawing.Size(49, 13)
        Me.Plenum_Label.TabIndex = 451
        Me.Plenum_Label.Text = "Plenum"
        '
        'Plenum_ComboBox
        '
        Me.Plenum_ComboBox.DropDownWidth = 300
        Me.Plenum_ComboBox.FormattingEnabled = True
        Me.Plenum_ComboBox.Location = New System.Drawing.Point(520, 54)
        Me.Plenum_ComboBox.Name = "Plenum_ComboBox"
        Me.Plenum_ComboBox.Size = New System.Drawing.Size(65, 21)
        Me.Plenum_ComboBox.TabIndex = 450
        '
        'Compuerta_Label
        '
        Me.Compuerta_Label.AutoSize = True
        Me.Compuerta_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Compuerta_Label.Location = New System.Drawing.Point(284, 58)
        Me.Compuerta_Label.Name = "Compuerta_Label"
        Me.Compuerta_Label.Size = New System.Drawing.Size(71, 13)
        Me.Compuerta_Label.TabIndex = 449
        Me.Compuerta_Label.Text = "Compuerta"
        '
        'Label_DeltaPUnidad
        '
        Me.Label_DeltaPUnidad.AutoSize = True
        Me.Label_DeltaPUnidad.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_DeltaPUnidad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_DeltaPUnidad.Location = New System.Drawing.Point(813, 197)
        Me.Label_DeltaPUnidad.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_DeltaPUnidad.Name = "Label_DeltaPUnidad"
        Me.Label_DeltaPUnidad.Size = New System.Drawing.Size(21, 13)
        Me.Label_DeltaPUnidad.TabIndex = 442
        Me.Label_DeltaPUnidad.Text = "Pa"
        '
        'Label_ValordP
        '
        Me.Label_ValordP.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ValordP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_ValordP.Location = New System.Drawing.Point(678, 197)
        Me.Label_ValordP.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_ValordP.Name = "Label_ValordP"
        Me.Label_ValordP.Size = New System.Drawing.Size(134, 13)
        Me.Label_ValordP.TabIndex = 443
        Me.Label_ValordP.Text = "-"
        Me.Label_ValordP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_TextoComentario
        '
        Me.Label_TextoComentario.AutoSize = True
        Me.Label_TextoComentario.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TextoComentario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_TextoComentario.Location = New System.Drawing.Point(527, 281)
        Me.Label_TextoComentario.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_TextoComentario.Name = "Label_TextoComentario"
        Me.Label_TextoComentario.Size = New System.Drawing.Size(238, 13)
        Me.Label_TextoComentario.TabIndex = 441
        Me.Label_TextoComentario.Text = "(*) Apertura compuerta 100 / 50 / 25 %"
        '
        'Label_DeltaP
        '
        Me.Label_DeltaP.AutoSize = True
        Me.Label_DeltaP.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_DeltaP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_DeltaP.Location = New System.Drawing.Point(527, 197)
        Me.Label_DeltaP.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_DeltaP.Name = "Label_DeltaP"
        Me.Label_DeltaP.Size = New System.Drawing.Size(22, 13)
        Me.Label_DeltaP.TabIndex = 438
        Me.Label_DeltaP.Text = "ΔP"
        '
        'Label_Ak
        '
        Me.Label_Ak.AutoSize = True
        Me.Label_Ak.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Ak.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Ak.Location = New System.Drawing.Point(527, 141)
        Me.Label_Ak.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Ak.Name = "Label_Ak"
        Me.Label_Ak.Size = New System.Drawing.Size(22, 13)
        Me.Label_Ak.TabIndex = 435
        Me.Label_Ak.Text = "Ak"
        '
        'Label_Q0
        '
        Me.Label_Q0.AutoSize = True
        Me.Label_Q0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Q0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Q0.Location = New System.Drawing.Point(527, 113)
        Me.Label_Q0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Q0.Name = "Label_Q0"
        Me.Label_Q0.Size = New System.Drawing.Size(23, 13)
        Me.Label_Q0.TabIndex = 436
        Me.Label_Q0.Text = "Qo"
        '
        'Label_vk
        '
        Me.Label_vk.AutoSize = True
        Me.Label_vk.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_vk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_vk.Location = New System.Drawing.Point(527, 169)
        Me.Label_vk.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_vk.Name = "Label_vk"
        Me.Label_vk.Size = New System.Drawing.Size(22, 13)
        Me.Label_vk.TabIndex = 437
        Me.Label_vk.Text = "Vk"
        '
        'Calc_Vk_Label
        '
        Me.Calc_Vk_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Calc_Vk_Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Calc_Vk_Label.Location = New System.Drawing.Point(678, 169)
        Me.Calc_Vk_Label.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Calc_Vk_Label.Name = "Calc_Vk_Label"
        Me.Calc_Vk_Label.Size = New System.Drawing.Size(134, 13)
        Me.Calc_Vk_Label.TabIndex = 271
        Me.Calc_Vk_Label.Text = "-"
        Me.Calc_Vk_Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(813, 169)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(29, 13)
        Me.Label38.TabIndex = 270
        Me.Label38.Text = "m/s"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(813, 141)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(25, 13)
        Me.Label8.TabIndex = 255
        Me.Label8.Text = "m2"
        '
        'Calc_Ak_Label
        '
        Me.Calc_Ak_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Calc_Ak_Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Calc_Ak_Label.Location = New System.Drawing.Point(678, 141)
        Me.Calc_Ak_Label.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Calc_Ak_Label.Name = "Calc_Ak_Label"
        Me.Calc_Ak_Label.Size = New System.Drawing.Size(134, 13)
        Me.Calc_Ak_Label.TabIndex = 265
        Me.Calc_Ak_Label.Text = "-"
        Me.Calc_Ak_Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(813, 113)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 13)
        Me.Label9.TabIndex = 257
        Me.Label9.Text = "m3/h"
        '
        'Calc_QporDif_Label
        '
        Me.Calc_QporDif_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Calc_QporDif_Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Calc_QporDif_Label.Location = New System.Drawing.Point(678, 113)
        Me.Calc_QporDif_Label.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Calc_QporDif_Label.Name = "Calc_QporDif_Label"
        Me.Calc_QporDif_Label.Size = New System.Drawing.Size(134, 13)
        Me.Calc_QporDif_Label.TabIndex = 264
        Me.Calc_QporDif_Label.Text = "-"
        Me.Calc_QporDif_Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_Resultados
        '
        Me.Label_Resultados.AutoSize = True
        Me.Label_Resultados.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Resultados.Location = New System.Drawing.Point(527, 81)
        Me.Label_Resultados.Name = "Label_Resultados"
        Me.Label_Resultados.Size = New System.Drawing.Size(69, 13)
        Me.Label_Resultados.TabIndex = 434
        Me.Label_Resultados.Text = "Resultados"
        '
        'Label_BIM
        '
        Me.Label_BIM.AutoSize = True
        Me.Label_BIM.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_BIM.Location = New System.Drawing.Point(307, 378)
        Me.Label_BIM.Name = "Label_BIM"
        Me.Label_BIM.Size = New System.Drawing.Size(29, 13)
        Me.Label_BIM.TabIndex = 433
        Me.Label_BIM.Text = "BIM"
        '
        'BIM_ListView
        '
        Me.BIM_ListView.BackColor = System.Drawing.Color.White
        Me.BIM_ListView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.BIM_ListView.Location = New System.Drawing.Point(308, 395)
        Me.BIM_ListView.Name = "BIM_ListView"
        Me.BIM_ListView.Size = New System.Drawing.Size(276, 78)
        Me.BIM_ListView.TabIndex = 432
        Me.BIM_ListView.UseCompatibleStateImageBehavior = False
        Me.BIM_ListView.View = System.Windows.Forms.View.List
        '
        'Thumbnails_FlowLayoutPanel
        '
        Me.Thumbnails_FlowLayoutPanel.AutoScroll = True
        Me.Thumbnails_FlowLayoutPanel.Location = New System.Drawing.Point(7, 379)
        Me.Thumbnails_FlowLayoutPanel.Name = "Thumbnails_FlowLayoutPanel"
        Me.Thumbnails_FlowLayoutPanel.Size = New System.Drawing.Size(287, 59)
        Me.Thumbnails_FlowLayoutPanel.TabIndex = 431
        '
        'Label_FichaTecnica
        '
        Me.Label_FichaTecnica.AutoSize = True
        Me.Label_FichaTecnica.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_FichaTecnica.Location = New System.Drawing.Point(307, 229)
        Me.Label_FichaTecnica.Name = "Label_FichaTecnica"
        Me.Label_FichaTecnica.Size = New System.Drawing.Size(92, 13)
        Me.Label_FichaTecnica.TabIndex = 430
        Me.Label_FichaTecnica.Text = "Fichas técnicas"
        '
        'REF2
        '
        Me.REF2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.REF2.Location = New System.Drawing.Point(307, 113)
        Me.REF2.Name = "REF2"
        Me.REF2.Size = New System.Drawing.Size(212, 19)
        Me.REF2.TabIndex = 429
        Me.REF2.Text = "ref"
        '
        'FichaTecnica_ListView
        '
        Me.FichaTecnica_ListView.BackColor = System.Drawing.Color.White
        Me.FichaTecnica_ListView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FichaTecnica_ListView.Location = New System.Drawing.Point(308, 248)
        Me.FichaTecnica_ListView.Name = "FichaTecnica_ListView"
        Me.FichaTecnica_ListView.Size = New System.Drawing.Size(212, 129)
        Me.FichaTecnica_ListView.TabIndex = 3
        Me.FichaTecnica_ListView.UseCompatibleStateImageBehavior = False
        Me.FichaTecnica_ListView.View = System.Windows.Forms.View.SmallIcon
        '
        'Ampliar_Foto_button
        '
        Me.Ampliar_Foto_button.AutoSize = True
        Me.Ampliar_Foto_button.BackColor = System.Drawing.Color.White
        Me.Ampliar_Foto_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ampliar_Foto_button.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ampliar_Foto_button.Location = New System.Drawing.Point(269, 352)
        Me.Ampliar_Foto_button.Name = "Ampliar_Foto_button"
        Me.Ampliar_Foto_button.Size = New System.Drawing.Size(19, 13)
        Me.Ampliar_Foto_button.TabIndex = 279
        Me.Ampliar_Foto_button.Text = "[+]"
        '
        'Especificacion_Label
        '
        Me.Especificacion_Label.Location = New System.Drawing.Point(307, 132)
        Me.Especificacion_Label.Name = "Especificacion_Label"
        Me.Especificacion_Label.Size = New System.Drawing.Size(187, 97)
        Me.Especificacion_Label.TabIndex = 176
        Me.Especificacion_Label.Text = "Especificacion_Label"
        Me.Especificacion_Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Imagen_PictureBox
        '
        Me.Imagen_PictureBox.BackColor = System.Drawing.Color.White
        Me.Imagen_PictureBox.InitialImage = Nothing
        Me.Imagen_PictureBox.Location = New System.Drawing.Point(3, 113)
        Me.Imagen_PictureBox.Margin = New System.Windows.Forms.Padding(4)
        Me.Imagen_PictureBox.Name = "Imagen_PictureBox"
        Me.Imagen_PictureBox.Size = New System.Drawing.Size(291, 258)
        Me.Imagen_PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Imagen_PictureBox.TabIndex = 278
        Me.Imagen_PictureBox.TabStop = False
        '
        'Label_DetallesProducto
        '
        Me.Label_DetallesProducto.AutoSize = True
        Me.Label_DetallesProducto.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_DetallesProducto.Location = New System.Drawing.Point(13, 81)
        Me.Label_DetallesProducto.Name = "Label_DetallesProducto"
        Me.Label_DetallesProducto.Size = New System.Drawing.Size(128, 13)
        Me.Label_DetallesProducto.TabIndex = 406
        Me.Label_DetallesProducto.Text = "Detalles del producto"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(81, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 13)
        Me.Label1.TabIndex = 257
        Me.Label1.Text = "m"
        '
        'Numero_UTE_NumericUpDown
        '
        Me.Numero_UTE_NumericUpDown.Location = New System.Drawing.Point(778, 55)
        Me.Numero_UTE_NumericUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Numero_UTE_NumericUpDown.Name = "Numero_UTE_NumericUpDown"
        Me.Numero_UTE_NumericUpDown.Size = New System.Drawing.Size(58, 21)
        Me.Numero_UTE_NumericUpDown.TabIndex = 132
        Me.Numero_UTE_NumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Numero_UTE_NumericUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Altura_NumericUpDown
        '
        Me.Altura_NumericUpDown.DecimalPlaces = 1
        Me.Altura_NumericUpDown.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Altura_NumericUpDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Altura_NumericUpDown.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Altura_NumericUpDown.Location = New System.Drawing.Point(16, 23)
        Me.Altura_NumericUpDown.Name = "Altura_NumericUpDown"
        Me.Altura_NumericUpDown.Size = New System.Drawing.Size(59, 21)
        Me.Altura_NumericUpDown.TabIndex = 256
        Me.Altura_NumericUpDown.Tag = ""
        Me.Altura_NumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel_Altura
        '
        Me.Panel_Altura.Controls.Add(Me.UnidadAltura_Label)
        Me.Panel_Altura.Controls.Add(Me.Altura_Texto_Label)
        Me.Panel_Altura.Controls.Add(Me.Altura_Nominal_ComboBox)
        Me.Panel_Altura.Location = New System.Drawing.Point(458, 18)
        Me.Panel_Altura.Name = "Panel_Altura"
        Me.Panel_Altura.Size = New System.Drawing.Size(162, 29)
        Me.Panel_Altura.TabIndex = 131
        '
        'UnidadAltura_Label
        '
        Me.UnidadAltura_Label.AutoSize = True
        Me.UnidadAltura_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnidadAltura_Label.Location = New System.Drawing.Point(132, 7)
        Me.UnidadAltura_Label.Name = "UnidadAltura_Label"
        Me.UnidadAltura_Label.Size = New System.Drawing.Size(23, 13)
        Me.UnidadAltura_Label.TabIndex = 131
        Me.UnidadAltura_Label.Text = "mm"
        '
        'Altura_Texto_Label
        '
        Me.Altura_Texto_Label.AutoSize = True
        Me.Altura_Texto_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Altura_Texto_Label.Location = New System.Drawing.Point(2, 7)
        Me.Altura_Texto_Label.Name = "Altura_Texto_Label"
        Me.Altura_Texto_Label.Size = New System.Drawing.Size(41, 13)
        Me.Altura_Texto_Label.TabIndex = 130
        Me.Altura_Texto_Label.Text = "Altura"
        '
        'Altura_Nominal_ComboBox
        '
        Me.Altura_Nominal_ComboBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Altura_Nominal_ComboBox.FormattingEnabled = True
        Me.Altura_Nominal_ComboBox.Location = New System.Drawing.Point(61, 4)
        Me.Altura_Nominal_ComboBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Altura_Nominal_ComboBox.Name = "Altura_Nominal_ComboBox"
        Me.Altura_Nominal_ComboBox.Size = New System.Drawing.Size(65, 21)
        Me.Altura_Nominal_ComboBox.TabIndex = 129
        '
        'Label_AlturaInstalacion
        '
        Me.Label_AlturaInstalacion.AutoSize = True
        Me.Label_AlturaInstalacion.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_AlturaInstalacion.Location = New System.Drawing.Point(13, 4)
        Me.Label_AlturaInstalacion.Name = "Label_AlturaInstalacion"
        Me.Label_AlturaInstalacion.Size = New System.Drawing.Size(105, 13)
        Me.Label_AlturaInstalacion.TabIndex = 267
        Me.Label_AlturaInstalacion.Text = "Altura instalación"
        '
        'Titulo_Uds_Cantidad
        '
        Me.Titulo_Uds_Cantidad.AutoSize = True
        Me.Titulo_Uds_Cantidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Titulo_Uds_Cantidad.Location = New System.Drawing.Point(840, 59)
        Me.Titulo_Uds_Cantidad.Name = "Titulo_Uds_Cantidad"
        Me.Titulo_Uds_Cantidad.Size = New System.Drawing.Size(26, 13)
        Me.Titulo_Uds_Cantidad.TabIndex = 127
        Me.Titulo_Uds_Cantidad.Text = "Uds"
        '
        'Titulo_Cantidad
        '
        Me.Titulo_Cantidad.AutoSize = True
        Me.Titulo_Cantidad.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Titulo_Cantidad.Location = New System.Drawing.Point(718, 59)
        Me.Titulo_Cantidad.Name = "Titulo_Cantidad"
        Me.Titulo_Cantidad.Size = New System.Drawing.Size(58, 13)
        Me.Titulo_Cantidad.TabIndex = 126
        Me.Titulo_Cantidad.Text = "Cantidad"
        '
        'UnidadLongitud_Label
        '
        Me.UnidadLongitud_Label.AutoSize = True
        Me.UnidadLongitud_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnidadLongitud_Label.Location = New System.Drawing.Point(427, 25)
        Me.UnidadLongitud_Label.Name = "UnidadLongitud_Label"
        Me.UnidadLongitud_Label.Size = New System.Drawing.Size(23, 13)
        Me.UnidadLongitud_Label.TabIndex = 124
        Me.UnidadLongitud_Label.Text = "mm"
        '
        'Longitud_Label
        '
        Me.Longitud_Label.AutoSize = True
        Me.Longitud_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Longitud_Label.Location = New System.Drawing.Point(285, 25)
        Me.Longitud_Label.Name = "Longitud_Label"
        Me.Longitud_Label.Size = New System.Drawing.Size(55, 13)
        Me.Longitud_Label.TabIndex = 121
        Me.Longitud_Label.Text = "Longitud"
        '
        'Longitud_Nominal_ComboBox
        '
        Me.Longitud_Nominal_ComboBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Longitud_Nominal_ComboBox.FormattingEnabled = True
        Me.Longitud_Nominal_ComboBox.Location = New System.Drawing.Point(358, 22)
        Me.Longitud_Nominal_ComboBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Longitud_Nominal_ComboBox.Name = "Longitud_Nominal_ComboBox"
        Me.Longitud_Nominal_ComboBox.Size = New System.Drawing.Size(64, 21)
        Me.Longitud_Nominal_ComboBox.TabIndex = 120
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape5, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(902, 502)
        Me.ShapeContainer1.TabIndex = 407
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape5
        '
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 120
        Me.LineShape5.X2 = 265
        Me.LineShape5.Y1 = 12
        Me.LineShape5.Y2 = 12
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 598
        Me.LineShape2.X2 = 880
        Me.LineShape2.Y1 = 90
        Me.LineShape2.Y2 = 90
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 131
        Me.LineShape1.X2 = 505
        Me.LineShape1.Y1 = 90
        Me.LineShape1.Y2 = 90
        '
        'Articulo_Panel
        '
        Me.Articulo_Panel.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Articulo_Panel.Controls.Add(Me.Label_Carrito)
        Me.Articulo_Panel.Controls.Add(Me.DefinirProductoOV_Button)
        Me.Articulo_Panel.Controls.Add(Me.Carrito_Pb)
        Me.Articulo_Panel.Location = New System.Drawing.Point(730, 25)
        Me.Articulo_Panel.Name = "Articulo_Panel"
        Me.Articulo_Panel.Size = New System.Drawing.Size(140, 55)
        Me.Articulo_Panel.TabIndex = 448
        '
        'Label_Carrito
        '
        Me.Label_Carrito.AutoSize = True
        Me.Label_Carrito.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label_Carrito.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Carrito.ForeColor = System.Drawing.Color.Red
        Me.Label_Carrito.Location = New System.Drawing.Point(107, 8)
        Me.Label_Carrito.Name = "Label_Carrito"
        Me.Label_Carrito.Size = New System.Drawing.Size(15, 13)
        Me.Label_Carrito.TabIndex = 0
        Me.Label_Carrito.Text = "0"
        Me.Label_Carrito.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DefinirProductoOV_Button
        '
        Me.DefinirProductoOV_Button.BackColor = System.Drawing.Color.White
        Me.DefinirProductoOV_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.DefinirProductoOV_Button.Location = New System.Drawing.Point(3, 7)
        Me.DefinirProductoOV_Button.Name = "DefinirProductoOV_Button"
        Me.DefinirProductoOV_Button.Size = New System.Drawing.Size(92, 43)
        Me.DefinirProductoOV_Button.TabIndex = 245
        Me.DefinirProductoOV_Button.Tag = ""
        Me.DefinirProductoOV_Button.Text = "Seleccionar producto"
        Me.DefinirProductoOV_Button.UseVisualStyleBackColor = False
        '
        'Carrito_Pb
        '
        Me.Carrito_Pb.BackgroundImage = My.Resources.Resources.Carrito_Azul
        Me.Carrito_Pb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Carrito_Pb.Location = New System.Drawing.Point(93, 6)
        Me.Carrito_Pb.Name = "Carrito_Pb"
        Me.Carrito_Pb.Size = New System.Drawing.Size(46, 39)
        Me.Carrito_Pb.TabIndex = 246
        Me.Carrito_Pb.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.Referencia_Label)
        Me.Panel1.Controls.Add(Me.Texto_Referencia_Difusor)
        Me.Panel1.Location = New System.Drawing.Point(280, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(328, 26)
        Me.Panel1.TabIndex = 173
        '
        'Referencia_Label
        '
        Me.Referencia_Label.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Referencia_Label.Location = New System.Drawing.Point(64, 6)
        Me.Referencia_Label.Name = "Referencia_Label"
        Me.Referencia_Label.Size = New System.Drawing.Size(258, 15)
        Me.Referencia_Label.TabIndex = 173
        '
        'Texto_Referencia_Difusor
        '
        Me.Texto_Referencia_Difusor.AutoSize = True
        Me.Texto_Referencia_Difusor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Texto_Referencia_Difusor.Location = New System.Drawing.Point(3, 7)
        Me.Texto_Referencia_Difusor.Name = "Texto_Referencia_Difusor"
        Me.Texto_Referencia_Difusor.Size = New System.Drawing.Size(59, 13)
        Me.Texto_Referencia_Difusor.TabIndex = 172
        Me.Texto_Referencia_Difusor.Text = "Referencia"
        '
        'CaudalImpulsion_Label
        '
        Me.CaudalImpulsion_Label.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaudalImpulsion_Label.ForeColor = System.Drawing.Color.DimGray
        Me.CaudalImpulsion_Label.Location = New System.Drawing.Point(120, 26)
        Me.CaudalImpulsion_Label.Name = "CaudalImpulsion_Label"
        Me.CaudalImpulsion_Label.Size = New System.Drawing.Size(137, 27)
        Me.CaudalImpulsion_Label.TabIndex = 257
        Me.CaudalImpulsion_Label.Text = "-"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(77, 36)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 256
        Me.Label7.Text = "m3/h"
        '
        'Q_Retorno_TextBox
        '
        Me.Q_Retorno_TextBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Q_Retorno_TextBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Q_Retorno_TextBox.Location = New System.Drawing.Point(12, 33)
        Me.Q_Retorno_TextBox.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Q_Retorno_TextBox.Name = "Q_Retorno_TextBox"
        Me.Q_Retorno_TextBox.Size = New System.Drawing.Size(59, 21)
        Me.Q_Retorno_TextBox.TabIndex = 255
        Me.Q_Retorno_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label_Caudal
        '
        Me.Label_Caudal.AutoSize = True
        Me.Label_Caudal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Caudal.Location = New System.Drawing.Point(9, 9)
        Me.Label_Caudal.Name = "Label_Caudal"
        Me.Label_Caudal.Size = New System.Drawing.Size(47, 13)
        Me.Label_Caudal.TabIndex = 265
        Me.Label_Caudal.Text = "Caudal"
        '
        'Label_Difusor
        '
        Me.Label_Difusor.AutoSize = True
        Me.Label_Difusor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Difusor.Location = New System.Drawing.Point(277, 9)
        Me.Label_Difusor.Name = "Label_Difusor"
        Me.Label_Difusor.Size = New System.Drawing.Size(48, 13)
        Me.Label_Difusor.TabIndex = 266
        Me.Label_Difusor.Text = "Difusor"
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 329
        Me.LineShape3.X2 = 871
        Me.LineShape3.Y1 = 15
        Me.LineShape3.Y2 = 15
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape4, Me.LineShape3})
        Me.ShapeContainer2.Size = New System.Drawing.Size(907, 657)
        Me.ShapeContainer2.TabIndex = 267
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 64
        Me.LineShape4.X2 = 265
        Me.LineShape4.Y1 = 15
        Me.LineShape4.Y2 = 15
        '
        'Form_Retorno
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(907, 657)
        Me.ControlBox = False
        Me.Controls.Add(Me.Articulo_Panel)
        Me.Controls.Add(Me.Label_Difusor)
        Me.Controls.Add(Me.Cancelar_Button)
        Me.Controls.Add(Me.CaudalImpulsion_Label)
        Me.Controls.Add(Me.SeleccionarDifusor_Button)
        Me.Controls.Add(Me.Panel_Medidas)
        Me.Controls.Add(Me.Label_Caudal)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Q_Retorno_TextBox)
        Me.Controls.Add(Me.ShapeContainer2)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Retorno"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel_Medidas.ResumeLayout(False)
        Me.Panel_Medidas.PerformLayout()
        Me.Panel_Acustico.ResumeLayout(False)
        Me.Panel_Acustico.PerformLayout()
        CType(Me.Imagen_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Numero_UTE_NumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Altura_NumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Altura.ResumeLayout(False)
        Me.Panel_Altura.PerformLayout()
        Me.Articulo_Panel.ResumeLayout(False)
        Me.Articulo_Panel.PerformLayout()
        CType(Me.Carrito_Pb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
