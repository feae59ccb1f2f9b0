Partial Class Form_Impulsion
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label2 = New System.Windows.Forms.Label
        Me.Calc_PotenciaW_Label = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Delta_T_NumericBox = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Texto_Potencia_Label = New System.Windows.Forms.Label
        Me.Calc_Renovaciones_Hora_Label = New System.Windows.Forms.Label
        Me.Calc_PotenciaWM2_Label = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Texto_Caudal_Label = New System.Windows.Forms.Label
        Me.Q_Total_TextBox = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel_Medidas = New System.Windows.Forms.Panel
        Me.Compuerta_ComboBox = New System.Windows.Forms.ComboBox
        Me.Filtro_Label = New System.Windows.Forms.Label
        Me.Filtro_ComboBox = New System.Windows.Forms.ComboBox
        Me.Plenum_Label = New System.Windows.Forms.Label
        Me.Plenum_ComboBox = New System.Windows.Forms.ComboBox
        Me.Compuerta_Label = New System.Windows.Forms.Label
        Me.Longitud_Label = New System.Windows.Forms.Label
        Me.Panel_Altura = New System.Windows.Forms.Panel
        Me.UnidadAltura_Label = New System.Windows.Forms.Label
        Me.Altura_label = New System.Windows.Forms.Label
        Me.Altura_Nominal_ComboBox = New System.Windows.Forms.ComboBox
        Me.UnidadLongitud_Label = New System.Windows.Forms.Label
        Me.Longitud_Nominal_ComboBox = New System.Windows.Forms.ComboBox
        Me.Label_Carrito = New System.Windows.Forms.Label
        Me.DefinirProductoOV_Button = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Referencia_Label = New System.Windows.Forms.Label
        Me.Texto_Referencia_Difusor = New System.Windows.Forms.Label
        Me.Titulo_Uds_Cantidad = New System.Windows.Forms.Label
        Me.Titulo_Cantidad = New System.Windows.Forms.Label
        Me.NumeroDifusores_Label = New System.Windows.Forms.TextBox
        Me.Panel_AjusteGeometriaResultados = New System.Windows.Forms.Panel
        Me.Label_BIM = New System.Windows.Forms.Label
        Me.Label_FichaTecnica = New System.Windows.Forms.Label
        Me.BIM_ListView = New System.Windows.Forms.ListView
        Me.Thumbnails_FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel
        Me.Label_TextoComentario = New System.Windows.Forms.Label
        Me.Label_Espectro = New System.Windows.Forms.Label
        Me.Label_Lp = New System.Windows.Forms.Label
        Me.Label_LpUnidad = New System.Windows.Forms.Label
        Me.Label_ValorLp = New System.Windows.Forms.Label
        Me.Label_Lw = New System.Windows.Forms.Label
        Me.Label_LwUnidad = New System.Windows.Forms.Label
        Me.Label_ValorLw = New System.Windows.Forms.Label
        Me.Label_DeltaP = New System.Windows.Forms.Label
        Me.Label_DeltaPUnidad = New System.Windows.Forms.Label
        Me.Label_ValordP = New System.Windows.Forms.Label
        Me.Label_FactordeInduccion = New System.Windows.Forms.Label
        Me.Label_vres = New System.Windows.Forms.Label
        Me.Label_vmax = New System.Windows.Forms.Label
        Me.Label_Dtmax = New System.Windows.Forms.Label
        Me.Label_Ak = New System.Windows.Forms.Label
        Me.Label_Q0 = New System.Windows.Forms.Label
        Me.Label_vk = New System.Windows.Forms.Label
        Me.Label_Resultados = New System.Windows.Forms.Label
        Me.Label_DetallesProducto = New System.Windows.Forms.Label
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Qx_Label = New System.Windows.Forms.Label
        Me.Vel_Max_Unidad_Label = New System.Windows.Forms.Label
        Me.Vel_Res_Label = New System.Windows.Forms.Label
        Me.Vel_Max_Label = New System.Windows.Forms.Label
        Me.Vel_Res_Unidad_Label = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Delta_Tx_Label = New System.Windows.Forms.Label
        Me.Calc_Ak_Label = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Calc_QporDif_Label = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Calc_Vk_Label = New System.Windows.Forms.Label
        Me.Label_mB2 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label_mB1 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label_Ajuste = New System.Windows.Forms.Label
        Me.Girar_Button = New System.Windows.Forms.Button
        Me.Panel_IV = New System.Windows.Forms.Panel
        Me.PanelEsconderIntermedia = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Posicion_IV_Label = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.IV_TrackBar = New System.Windows.Forms.TrackBar
        Me.Panel_Direccion = New System.Windows.Forms.Panel
        Me.Panel_AjusteDireccion = New System.Windows.Forms.Panel
        Me.Panel_AjusteOrientacionVias = New System.Windows.Forms.Panel
        Me.Label_ViasIzquierda = New System.Windows.Forms.Label
        Me.Label_ViasDerecha = New System.Windows.Forms.Label
        Me.TrackBar_Direccion = New System.Windows.Forms.TrackBar
        Me.PictureBox_FlechaDerecha = New System.Windows.Forms.PictureBox
        Me.PictureBox_FlechaIzquierda = New System.Windows.Forms.PictureBox
        Me.CheckBox_FlujoTurbulento = New System.Windows.Forms.CheckBox
        Me.Direccion_Label = New System.Windows.Forms.Label
        Me.Fila_ComboBox = New System.Windows.Forms.ComboBox
        Me.Texto_Fila_Label = New System.Windows.Forms.Label
        Me.Columna_ComboBox = New System.Windows.Forms.ComboBox
        Me.Texto_Columna_Label = New System.Windows.Forms.Label
        Me.Panel_Horizontal = New System.Windows.Forms.Panel
        Me.Horizontal_Label = New System.Windows.Forms.Label
        Me.H_NumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel_Vertical = New System.Windows.Forms.Panel
        Me.Vertical_Label = New System.Windows.Forms.Label
        Me.V_NumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.Ampliar_Foto_button = New System.Windows.Forms.Label
        Me.NFilas_ComboBox = New System.Windows.Forms.ComboBox
        Me.NColumnas_ComboBox = New System.Windows.Forms.ComboBox
        Me.Bcolumnas_Text = New System.Windows.Forms.Label
        Me.Bcolumnas_NumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.Acolumnas_Text = New System.Windows.Forms.Label
        Me.Especificacion_Label = New System.Windows.Forms.Label
        Me.FichaTecnica_ListView = New System.Windows.Forms.ListView
        Me.Bfilas_NumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.GeometriaAuto_Button = New System.Windows.Forms.Button
        Me.Afilas_NumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.Disposicion_Label = New System.Windows.Forms.Label
        Me.Afilas_Text = New System.Windows.Forms.Label
        Me.Bfilas_Text = New System.Windows.Forms.Label
        Me.Texto_Filas_Label = New System.Windows.Forms.Label
        Me.Panel_Instalacion = New System.Windows.Forms.Panel
        Me.Panel_AnguloInstalacion = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.AnguloInstalacion_NumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.Texto_Altura_Label = New System.Windows.Forms.Label
        Me.Altura_NumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.Ampliar_Label = New System.Windows.Forms.Label
        Me.Texto_Columnas_Label = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Acolumnas_NumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.Imagen_PictureBox = New System.Windows.Forms.PictureBox
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape_Ajuste = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.REF2 = New System.Windows.Forms.Label
        Me.Geometria_Planta_XY_PictureBox = New System.Windows.Forms.PictureBox
        Me.Label_CaudalTemperatura = New System.Windows.Forms.Label
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Label_Difusor = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Articulo_Panel = New System.Windows.Forms.Panel
        Me.Carrito_Pb = New System.Windows.Forms.PictureBox
        Me.SeleccionarDifusor_Button = New System.Windows.Forms.Button
        Me.Cancelar_Button = New System.Windows.Forms.Button
        CType(Me.Delta_T_NumericBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Medidas.SuspendLayout()
        Me.Panel_Altura.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel_AjusteGeometriaResultados.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_IV.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IV_TrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Direccion.SuspendLayout()
        Me.Panel_AjusteDireccion.SuspendLayout()
        Me.Panel_AjusteOrientacionVias.SuspendLayout()
        CType(Me.TrackBar_Direccion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_FlechaDerecha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_FlechaIzquierda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Horizontal.SuspendLayout()
        CType(Me.H_NumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Vertical.SuspendLayout()
        CType(Me.V_NumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bcolumnas_NumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bfilas_NumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Afilas_NumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Instalacion.SuspendLayout()
        Me.Panel_AnguloInstalacion.SuspendLayout()
        CType(Me.AnguloInstalacion_NumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Altura_NumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Acolumnas_NumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Imagen_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Geometria_Planta_XY_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Articulo_Panel.SuspendLayout()
        CType(Me.Carrito_Pb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(240, 87)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 169
        Me.Label2.Text = "W/m2)"
        '
        'Calc_PotenciaW_Label
        '
        Me.Calc_PotenciaW_Label.AutoSize = True
        Me.Calc_PotenciaW_Label.Location = New System.Drawing.Point(112, 87)
        Me.Calc_PotenciaW_Label.Name = "Calc_PotenciaW_Label"
        Me.Calc_PotenciaW_Label.Size = New System.Drawing.Size(44, 13)
        Me.Calc_PotenciaW_Label.TabIndex = 167
        Me.Calc_PotenciaW_Label.Text = "Label1"
        Me.Calc_PotenciaW_Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(17, 59)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 13)
        Me.Label17.TabIndex = 166
        Me.Label17.Text = "ΔT ="
        '
        'Delta_T_NumericBox
        '
        Me.Delta_T_NumericBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Delta_T_NumericBox.Location = New System.Drawing.Point(111, 57)
        Me.Delta_T_NumericBox.Maximum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.Delta_T_NumericBox.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.Delta_T_NumericBox.Name = "Delta_T_NumericBox"
        Me.Delta_T_NumericBox.Size = New System.Drawing.Size(45, 21)
        Me.Delta_T_NumericBox.TabIndex = 161
        Me.Delta_T_NumericBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(197, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(12, 13)
        Me.Label3.TabIndex = 159
        Me.Label3.Text = "("
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Texto_Potencia_Label
        '
        Me.Texto_Potencia_Label.AutoSize = True
        Me.Texto_Potencia_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Texto_Potencia_Label.Location = New System.Drawing.Point(17, 87)
        Me.Texto_Potencia_Label.Name = "Texto_Potencia_Label"
        Me.Texto_Potencia_Label.Size = New System.Drawing.Size(55, 13)
        Me.Texto_Potencia_Label.TabIndex = 131
        Me.Texto_Potencia_Label.Text = "Potencia"
        '
        'Calc_Renovaciones_Hora_Label
        '
        Me.Calc_Renovaciones_Hora_Label.AutoSize = True
        Me.Calc_Renovaciones_Hora_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Calc_Renovaciones_Hora_Label.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Calc_Renovaciones_Hora_Label.Location = New System.Drawing.Point(209, 32)
        Me.Calc_Renovaciones_Hora_Label.Name = "Calc_Renovaciones_Hora_Label"
        Me.Calc_Renovaciones_Hora_Label.Size = New System.Drawing.Size(12, 13)
        Me.Calc_Renovaciones_Hora_Label.TabIndex = 113
        Me.Calc_Renovaciones_Hora_Label.Text = "-"
        Me.Calc_Renovaciones_Hora_Label.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Calc_PotenciaWM2_Label
        '
        Me.Calc_PotenciaWM2_Label.AutoSize = True
        Me.Calc_PotenciaWM2_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Calc_PotenciaWM2_Label.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Calc_PotenciaWM2_Label.Location = New System.Drawing.Point(208, 87)
        Me.Calc_PotenciaWM2_Label.Name = "Calc_PotenciaWM2_Label"
        Me.Calc_PotenciaWM2_Label.Size = New System.Drawing.Size(12, 13)
        Me.Calc_PotenciaWM2_Label.TabIndex = 129
        Me.Calc_PotenciaWM2_Label.Text = "-"
        Me.Calc_PotenciaWM2_Label.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(197, 87)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(12, 13)
        Me.Label35.TabIndex = 126
        Me.Label35.Text = "("
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(162, 87)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(26, 13)
        Me.Label34.TabIndex = 124
        Me.Label34.Text = "KW"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(162, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(18, 13)
        Me.Label6.TabIndex = 120
        Me.Label6.Text = "ºC"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(162, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 13)
        Me.Label7.TabIndex = 119
        Me.Label7.Text = "m3/h"
        '
        'Texto_Caudal_Label
        '
        Me.Texto_Caudal_Label.AutoSize = True
        Me.Texto_Caudal_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Texto_Caudal_Label.Location = New System.Drawing.Point(17, 32)
        Me.Texto_Caudal_Label.Name = "Texto_Caudal_Label"
        Me.Texto_Caudal_Label.Size = New System.Drawing.Size(76, 13)
        Me.Texto_Caudal_Label.TabIndex = 115
        Me.Texto_Caudal_Label.Text = "Caudal total"
        '
        'Q_Total_TextBox
        '
        Me.Q_Total_TextBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Q_Total_TextBox.Location = New System.Drawing.Point(111, 29)
        Me.Q_Total_TextBox.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Q_Total_TextBox.Name = "Q_Total_TextBox"
        Me.Q_Total_TextBox.Size = New System.Drawing.Size(45, 21)
        Me.Q_Total_TextBox.TabIndex = 114
        Me.Q_Total_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(232, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 13)
        Me.Label12.TabIndex = 118
        Me.Label12.Text = "Vol. / h)"
        '
        'Panel_Medidas
        '
        Me.Panel_Medidas.Controls.Add(Me.Compuerta_ComboBox)
        Me.Panel_Medidas.Controls.Add(Me.Filtro_Label)
        Me.Panel_Medidas.Controls.Add(Me.Filtro_ComboBox)
        Me.Panel_Medidas.Controls.Add(Me.Plenum_Label)
        Me.Panel_Medidas.Controls.Add(Me.Plenum_ComboBox)
        Me.Panel_Medidas.Controls.Add(Me.Compuerta_Label)
        Me.Panel_Medidas.Controls.Add(Me.Longitud_Label)
        Me.Panel_Medidas.Controls.Add(Me.Panel_Altura)
        Me.Panel_Medidas.Controls.Add(Me.UnidadLongitud_Label)
        Me.Panel_Medidas.Controls.Add(Me.Longitud_Nominal_ComboBox)
        Me.Panel_Medidas.Location = New System.Drawing.Point(307, 49)
        Me.Panel_Medidas.Name = "Panel_Medidas"
        Me.Panel_Medidas.Size = New System.Drawing.Size(552, 60)
        Me.Panel_Medidas.TabIndex = 171
        '
        'Compuerta_ComboBox
        '
        Me.Compuerta_ComboBox.DropDownWidth = 300
        Me.Compuerta_ComboBox.FormattingEnabled = True
        Me.Compuerta_ComboBox.Location = New System.Drawing.Point(76, 35)
        Me.Compuerta_ComboBox.Name = "Compuerta_ComboBox"
        Me.Compuerta_ComboBox.Size = New System.Drawing.Size(64, 21)
        Me.Compuerta_ComboBox.TabIndex = 138
        '
        'Filtro_Label
        '
        Me.Filtro_Label.AutoSize = True
        Me.Filtro_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Filtro_Label.Location = New System.Drawing.Point(308, 39)
        Me.Filtro_Label.Name = "Filtro_Label"
        Me.Filtro_Label.Size = New System.Drawing.Size(35, 13)
        Me.Filtro_Label.TabIndex = 137
        Me.Filtro_Label.Text = "Filtro"
        '
        'Filtro_ComboBox
        '
        Me.Filtro_ComboBox.DropDownWidth = 300
        Me.Filtro_ComboBox.FormattingEnabled = True
        Me.Filtro_ComboBox.Location = New System.Drawing.Point(346, 36)
        Me.Filtro_ComboBox.Name = "Filtro_ComboBox"
        Me.Filtro_ComboBox.Size = New System.Drawing.Size(60, 21)
        Me.Filtro_ComboBox.TabIndex = 136
        '
        'Plenum_Label
        '
        Me.Plenum_Label.AutoSize = True
        Me.Plenum_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Plenum_Label.Location = New System.Drawing.Point(174, 39)
        Me.Plenum_Label.Name = "Plenum_Label"
        Me.Plenum_Label.Size = New System.Drawing.Size(49, 13)
        Me.Plenum_Label.TabIndex = 135
        Me.Plenum_Label.Text = "Plenum"
        '
        'Plenum_ComboBox
        '
        Me.Plenum_ComboBox.DropDownWidth = 300
        Me.Plenum_ComboBox.FormattingEnabled = True
        Me.Plenum_ComboBox.Location = New System.Drawing.Point(237, 35)
        Me.Plenum_ComboBox.Name = "Plenum_ComboBox"
        Me.Plenum_ComboBox.Size = New System.Drawing.Size(65, 21)
        Me.Plenum_ComboBox.TabIndex = 134
        '
        'Compuerta_Label
        '
        Me.Compuerta_Label.AutoSize = True
        Me.Compuerta_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Compuerta_Label.Location = New System.Drawing.Point(3, 39)
        Me.Compuerta_Label.Name = "Compuerta_Label"
        Me.Compuerta_Label.Size = New System.Drawing.Size(71, 13)
        Me.Compuerta_Label.TabIndex = 133
        Me.Compuerta_Label.Text = "Compuerta"
        '
        'Longitud_Label
        '
        Me.Longitud_Label.AutoSize = True
        Me.Longitud_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Longitud_Label.Location = New System.Drawing.Point(3, 11)
        Me.Longitud_Label.Name = "Longitud_Label"
        Me.Longitud_Label.Size = New System.Drawing.Size(55, 13)
        Me.Longitud_Label.TabIndex = 121
        Me.Longitud_Label.Text = "Longitud"
        '
        'Panel_Altura
        '
        Me.Panel_Altura.Controls.Add(Me.UnidadAltura_Label)
        Me.Panel_Altura.Controls.Add(Me.Altura_label)
        Me.Panel_Altura.Controls.Add(Me.Altura_Nominal_ComboBox)
        Me.Panel_Altura.Location = New System.Drawing.Point(171, 6)
        Me.Panel_Altura.Name = "Panel_Altura"
        Me.Panel_Altura.Size = New System.Drawing.Size(178, 25)
        Me.Panel_Altura.TabIndex = 131
        '
        'UnidadAltura_Label
        '
        Me.UnidadAltura_Label.AutoSize = True
        Me.UnidadAltura_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnidadAltura_Label.Location = New System.Drawing.Point(136, 5)
        Me.UnidadAltura_Label.Name = "UnidadAltura_Label"
        Me.UnidadAltura_Label.Size = New System.Drawing.Size(29, 13)
        Me.UnidadAltura_Label.TabIndex = 131
        Me.UnidadAltura_Label.Text = "mm"
        '
        'Altura_label
        '
        Me.Altura_label.AutoSize = True
        Me.Altura_label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Altura_label.Location = New System.Drawing.Point(3, 5)
        Me.Altura_label.Name = "Altura_label"
        Me.Altura_label.Size = New System.Drawing.Size(41, 13)
        Me.Altura_label.TabIndex = 130
        Me.Altura_label.Text = "Altura"
        '
        'Altura_Nominal_ComboBox
        '
        Me.Altura_Nominal_ComboBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Altura_Nominal_ComboBox.FormattingEnabled = True
        Me.Altura_Nominal_ComboBox.Location = New System.Drawing.Point(66, 2)
        Me.Altura_Nominal_ComboBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Altura_Nominal_ComboBox.Name = "Altura_Nominal_ComboBox"
        Me.Altura_Nominal_ComboBox.Size = New System.Drawing.Size(65, 21)
        Me.Altura_Nominal_ComboBox.TabIndex = 129
        '
        'UnidadLongitud_Label
        '
        Me.UnidadLongitud_Label.AutoSize = True
        Me.UnidadLongitud_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnidadLongitud_Label.Location = New System.Drawing.Point(141, 11)
        Me.UnidadLongitud_Label.Name = "UnidadLongitud_Label"
        Me.UnidadLongitud_Label.Size = New System.Drawing.Size(23, 13)
        Me.UnidadLongitud_Label.TabIndex = 124
        Me.UnidadLongitud_Label.Text = "mm"
        '
        'Longitud_Nominal_ComboBox
        '
        Me.Longitud_Nominal_ComboBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Longitud_Nominal_ComboBox.FormattingEnabled = True
        Me.Longitud_Nominal_ComboBox.Location = New System.Drawing.Point(76, 8)
        Me.Longitud_Nominal_ComboBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Longitud_Nominal_ComboBox.Name = "Longitud_Nominal_ComboBox"
        Me.Longitud_Nominal_ComboBox.Size = New System.Drawing.Size(64, 21)
        Me.Longitud_Nominal_ComboBox.TabIndex = 120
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
        Me.DefinirProductoOV_Button.Size = New System.Drawing.Size(92, 38)
        Me.DefinirProductoOV_Button.TabIndex = 245
        Me.DefinirProductoOV_Button.Tag = ""
        Me.DefinirProductoOV_Button.Text = "Seleccionar producto"
        Me.DefinirProductoOV_Button.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.Referencia_Label)
        Me.Panel1.Controls.Add(Me.Texto_Referencia_Difusor)
        Me.Panel1.Location = New System.Drawing.Point(307, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(316, 26)
        Me.Panel1.TabIndex = 173
        '
        'Referencia_Label
        '
        Me.Referencia_Label.Location = New System.Drawing.Point(60, 7)
        Me.Referencia_Label.Name = "Referencia_Label"
        Me.Referencia_Label.Size = New System.Drawing.Size(252, 15)
        Me.Referencia_Label.TabIndex = 173
        '
        'Texto_Referencia_Difusor
        '
        Me.Texto_Referencia_Difusor.AutoSize = True
        Me.Texto_Referencia_Difusor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Texto_Referencia_Difusor.Location = New System.Drawing.Point(4, 7)
        Me.Texto_Referencia_Difusor.Name = "Texto_Referencia_Difusor"
        Me.Texto_Referencia_Difusor.Size = New System.Drawing.Size(24, 13)
        Me.Texto_Referencia_Difusor.TabIndex = 172
        Me.Texto_Referencia_Difusor.Text = "Ref"
        '
        'Titulo_Uds_Cantidad
        '
        Me.Titulo_Uds_Cantidad.AutoSize = True
        Me.Titulo_Uds_Cantidad.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Titulo_Uds_Cantidad.Location = New System.Drawing.Point(126, 163)
        Me.Titulo_Uds_Cantidad.Name = "Titulo_Uds_Cantidad"
        Me.Titulo_Uds_Cantidad.Size = New System.Drawing.Size(28, 13)
        Me.Titulo_Uds_Cantidad.TabIndex = 127
        Me.Titulo_Uds_Cantidad.Text = "Uds"
        '
        'Titulo_Cantidad
        '
        Me.Titulo_Cantidad.AutoSize = True
        Me.Titulo_Cantidad.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Titulo_Cantidad.Location = New System.Drawing.Point(9, 162)
        Me.Titulo_Cantidad.Name = "Titulo_Cantidad"
        Me.Titulo_Cantidad.Size = New System.Drawing.Size(58, 13)
        Me.Titulo_Cantidad.TabIndex = 126
        Me.Titulo_Cantidad.Text = "Cantidad"
        '
        'NumeroDifusores_Label
        '
        Me.NumeroDifusores_Label.BackColor = System.Drawing.Color.White
        Me.NumeroDifusores_Label.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NumeroDifusores_Label.Location = New System.Drawing.Point(75, 161)
        Me.NumeroDifusores_Label.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.NumeroDifusores_Label.Name = "NumeroDifusores_Label"
        Me.NumeroDifusores_Label.Size = New System.Drawing.Size(39, 14)
        Me.NumeroDifusores_Label.TabIndex = 125
        Me.NumeroDifusores_Label.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel_AjusteGeometriaResultados
        '
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label_BIM)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label_FichaTecnica)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.BIM_ListView)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Thumbnails_FlowLayoutPanel)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label_TextoComentario)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label_Espectro)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label_Lp)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label_LpUnidad)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label_ValorLp)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label_Lw)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label_LwUnidad)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label_ValorLw)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label_DeltaP)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label_DeltaPUnidad)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label_ValordP)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label_FactordeInduccion)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label_vres)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label_vmax)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label_Dtmax)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label_Ak)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label_Q0)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label_vk)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label_Resultados)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label_DetallesProducto)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.DataGridView1)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Qx_Label)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Vel_Max_Unidad_Label)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Vel_Res_Label)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Vel_Max_Label)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Vel_Res_Unidad_Label)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label25)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Delta_Tx_Label)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Calc_Ak_Label)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label31)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label29)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Calc_QporDif_Label)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label38)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Calc_Vk_Label)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label_mB2)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label14)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label_mB1)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label11)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label_Ajuste)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Titulo_Uds_Cantidad)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Girar_Button)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Titulo_Cantidad)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.NumeroDifusores_Label)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Panel_IV)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Panel_Direccion)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Panel_Horizontal)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Panel_Vertical)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Ampliar_Foto_button)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.NFilas_ComboBox)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.NColumnas_ComboBox)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Bcolumnas_Text)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Bcolumnas_NumericUpDown)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Acolumnas_Text)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Especificacion_Label)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.FichaTecnica_ListView)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Bfilas_NumericUpDown)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.GeometriaAuto_Button)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Afilas_NumericUpDown)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Disposicion_Label)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Afilas_Text)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Bfilas_Text)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Texto_Filas_Label)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Panel_Instalacion)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Ampliar_Label)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Texto_Columnas_Label)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Label10)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Acolumnas_NumericUpDown)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Imagen_PictureBox)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.ShapeContainer1)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.REF2)
        Me.Panel_AjusteGeometriaResultados.Controls.Add(Me.Geometria_Planta_XY_PictureBox)
        Me.Panel_AjusteGeometriaResultados.Location = New System.Drawing.Point(5, 109)
        Me.Panel_AjusteGeometriaResultados.Name = "Panel_AjusteGeometriaResultados"
        Me.Panel_AjusteGeometriaResultados.Size = New System.Drawing.Size(856, 537)
        Me.Panel_AjusteGeometriaResultados.TabIndex = 223
        '
        'Label_BIM
        '
        Me.Label_BIM.AutoSize = True
        Me.Label_BIM.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_BIM.Location = New System.Drawing.Point(304, 437)
        Me.Label_BIM.Name = "Label_BIM"
        Me.Label_BIM.Size = New System.Drawing.Size(29, 13)
        Me.Label_BIM.TabIndex = 429
        Me.Label_BIM.Text = "BIM"
        '
        'Label_FichaTecnica
        '
        Me.Label_FichaTecnica.AutoSize = True
        Me.Label_FichaTecnica.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_FichaTecnica.Location = New System.Drawing.Point(304, 310)
        Me.Label_FichaTecnica.Name = "Label_FichaTecnica"
        Me.Label_FichaTecnica.Size = New System.Drawing.Size(92, 13)
        Me.Label_FichaTecnica.TabIndex = 428
        Me.Label_FichaTecnica.Text = "Fichas técnicas"
        '
        'BIM_ListView
        '
        Me.BIM_ListView.BackColor = System.Drawing.Color.White
        Me.BIM_ListView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.BIM_ListView.Location = New System.Drawing.Point(305, 453)
        Me.BIM_ListView.Name = "BIM_ListView"
        Me.BIM_ListView.Size = New System.Drawing.Size(209, 81)
        Me.BIM_ListView.TabIndex = 427
        Me.BIM_ListView.UseCompatibleStateImageBehavior = False
        Me.BIM_ListView.View = System.Windows.Forms.View.List
        '
        'Thumbnails_FlowLayoutPanel
        '
        Me.Thumbnails_FlowLayoutPanel.AutoScroll = True
        Me.Thumbnails_FlowLayoutPanel.Location = New System.Drawing.Point(1, 475)
        Me.Thumbnails_FlowLayoutPanel.Name = "Thumbnails_FlowLayoutPanel"
        Me.Thumbnails_FlowLayoutPanel.Size = New System.Drawing.Size(290, 59)
        Me.Thumbnails_FlowLayoutPanel.TabIndex = 426
        '
        'Label_TextoComentario
        '
        Me.Label_TextoComentario.AutoSize = True
        Me.Label_TextoComentario.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TextoComentario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_TextoComentario.Location = New System.Drawing.Point(521, 447)
        Me.Label_TextoComentario.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_TextoComentario.Name = "Label_TextoComentario"
        Me.Label_TextoComentario.Size = New System.Drawing.Size(238, 13)
        Me.Label_TextoComentario.TabIndex = 424
        Me.Label_TextoComentario.Text = "(*) Apertura compuerta 100 / 50 / 25 %"
        '
        'Label_Espectro
        '
        Me.Label_Espectro.AutoSize = True
        Me.Label_Espectro.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Espectro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Espectro.Location = New System.Drawing.Point(521, 470)
        Me.Label_Espectro.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Espectro.Name = "Label_Espectro"
        Me.Label_Espectro.Size = New System.Drawing.Size(126, 13)
        Me.Label_Espectro.TabIndex = 423
        Me.Label_Espectro.Text = "Espectro de potencia"
        '
        'Label_Lp
        '
        Me.Label_Lp.AutoSize = True
        Me.Label_Lp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Lp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Lp.Location = New System.Drawing.Point(521, 424)
        Me.Label_Lp.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Lp.Name = "Label_Lp"
        Me.Label_Lp.Size = New System.Drawing.Size(20, 13)
        Me.Label_Lp.TabIndex = 422
        Me.Label_Lp.Text = "Lp"
        '
        'Label_LpUnidad
        '
        Me.Label_LpUnidad.AutoSize = True
        Me.Label_LpUnidad.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_LpUnidad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_LpUnidad.Location = New System.Drawing.Point(800, 424)
        Me.Label_LpUnidad.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_LpUnidad.Name = "Label_LpUnidad"
        Me.Label_LpUnidad.Size = New System.Drawing.Size(40, 13)
        Me.Label_LpUnidad.TabIndex = 420
        Me.Label_LpUnidad.Text = "dB(A)"
        '
        'Label_ValorLp
        '
        Me.Label_ValorLp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ValorLp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_ValorLp.Location = New System.Drawing.Point(666, 424)
        Me.Label_ValorLp.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_ValorLp.Name = "Label_ValorLp"
        Me.Label_ValorLp.Size = New System.Drawing.Size(134, 13)
        Me.Label_ValorLp.TabIndex = 421
        Me.Label_ValorLp.Text = "-"
        Me.Label_ValorLp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_Lw
        '
        Me.Label_Lw.AutoSize = True
        Me.Label_Lw.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Lw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Lw.Location = New System.Drawing.Point(521, 401)
        Me.Label_Lw.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Lw.Name = "Label_Lw"
        Me.Label_Lw.Size = New System.Drawing.Size(22, 13)
        Me.Label_Lw.TabIndex = 419
        Me.Label_Lw.Text = "Lw"
        '
        'Label_LwUnidad
        '
        Me.Label_LwUnidad.AutoSize = True
        Me.Label_LwUnidad.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_LwUnidad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_LwUnidad.Location = New System.Drawing.Point(800, 401)
        Me.Label_LwUnidad.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_LwUnidad.Name = "Label_LwUnidad"
        Me.Label_LwUnidad.Size = New System.Drawing.Size(40, 13)
        Me.Label_LwUnidad.TabIndex = 417
        Me.Label_LwUnidad.Text = "dB(A)"
        '
        'Label_ValorLw
        '
        Me.Label_ValorLw.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ValorLw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_ValorLw.Location = New System.Drawing.Point(666, 401)
        Me.Label_ValorLw.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_ValorLw.Name = "Label_ValorLw"
        Me.Label_ValorLw.Size = New System.Drawing.Size(134, 13)
        Me.Label_ValorLw.TabIndex = 418
        Me.Label_ValorLw.Text = "-"
        Me.Label_ValorLw.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_DeltaP
        '
        Me.Label_DeltaP.AutoSize = True
        Me.Label_DeltaP.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_DeltaP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_DeltaP.Location = New System.Drawing.Point(521, 378)
        Me.Label_DeltaP.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_DeltaP.Name = "Label_DeltaP"
        Me.Label_DeltaP.Size = New System.Drawing.Size(22, 13)
        Me.Label_DeltaP.TabIndex = 416
        Me.Label_DeltaP.Text = "ΔP"
        '
        'Label_DeltaPUnidad
        '
        Me.Label_DeltaPUnidad.AutoSize = True
        Me.Label_DeltaPUnidad.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_DeltaPUnidad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_DeltaPUnidad.Location = New System.Drawing.Point(800, 378)
        Me.Label_DeltaPUnidad.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_DeltaPUnidad.Name = "Label_DeltaPUnidad"
        Me.Label_DeltaPUnidad.Size = New System.Drawing.Size(21, 13)
        Me.Label_DeltaPUnidad.TabIndex = 414
        Me.Label_DeltaPUnidad.Text = "Pa"
        '
        'Label_ValordP
        '
        Me.Label_ValordP.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ValordP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_ValordP.Location = New System.Drawing.Point(666, 378)
        Me.Label_ValordP.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_ValordP.Name = "Label_ValordP"
        Me.Label_ValordP.Size = New System.Drawing.Size(134, 13)
        Me.Label_ValordP.TabIndex = 415
        Me.Label_ValordP.Text = "-"
        Me.Label_ValordP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_FactordeInduccion
        '
        Me.Label_FactordeInduccion.AutoSize = True
        Me.Label_FactordeInduccion.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_FactordeInduccion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_FactordeInduccion.Location = New System.Drawing.Point(521, 355)
        Me.Label_FactordeInduccion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_FactordeInduccion.Name = "Label_FactordeInduccion"
        Me.Label_FactordeInduccion.Size = New System.Drawing.Size(44, 13)
        Me.Label_FactordeInduccion.TabIndex = 413
        Me.Label_FactordeInduccion.Text = "Qx/Qo"
        '
        'Label_vres
        '
        Me.Label_vres.AutoSize = True
        Me.Label_vres.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_vres.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_vres.Location = New System.Drawing.Point(521, 286)
        Me.Label_vres.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_vres.Name = "Label_vres"
        Me.Label_vres.Size = New System.Drawing.Size(33, 13)
        Me.Label_vres.TabIndex = 412
        Me.Label_vres.Text = "Vres"
        '
        'Label_vmax
        '
        Me.Label_vmax.AutoSize = True
        Me.Label_vmax.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_vmax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_vmax.Location = New System.Drawing.Point(521, 309)
        Me.Label_vmax.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_vmax.Name = "Label_vmax"
        Me.Label_vmax.Size = New System.Drawing.Size(40, 13)
        Me.Label_vmax.TabIndex = 410
        Me.Label_vmax.Text = "Vmax"
        '
        'Label_Dtmax
        '
        Me.Label_Dtmax.AutoSize = True
        Me.Label_Dtmax.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Dtmax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Dtmax.Location = New System.Drawing.Point(521, 332)
        Me.Label_Dtmax.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Dtmax.Name = "Label_Dtmax"
        Me.Label_Dtmax.Size = New System.Drawing.Size(29, 13)
        Me.Label_Dtmax.TabIndex = 411
        Me.Label_Dtmax.Text = "ΔTx"
        '
        'Label_Ak
        '
        Me.Label_Ak.AutoSize = True
        Me.Label_Ak.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Ak.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Ak.Location = New System.Drawing.Point(521, 240)
        Me.Label_Ak.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Ak.Name = "Label_Ak"
        Me.Label_Ak.Size = New System.Drawing.Size(22, 13)
        Me.Label_Ak.TabIndex = 407
        Me.Label_Ak.Text = "Ak"
        '
        'Label_Q0
        '
        Me.Label_Q0.AutoSize = True
        Me.Label_Q0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Q0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Q0.Location = New System.Drawing.Point(521, 217)
        Me.Label_Q0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Q0.Name = "Label_Q0"
        Me.Label_Q0.Size = New System.Drawing.Size(23, 13)
        Me.Label_Q0.TabIndex = 408
        Me.Label_Q0.Text = "Qo"
        '
        'Label_vk
        '
        Me.Label_vk.AutoSize = True
        Me.Label_vk.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_vk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_vk.Location = New System.Drawing.Point(521, 263)
        Me.Label_vk.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_vk.Name = "Label_vk"
        Me.Label_vk.Size = New System.Drawing.Size(22, 13)
        Me.Label_vk.TabIndex = 409
        Me.Label_vk.Text = "Vk"
        '
        'Label_Resultados
        '
        Me.Label_Resultados.AutoSize = True
        Me.Label_Resultados.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Resultados.Location = New System.Drawing.Point(521, 196)
        Me.Label_Resultados.Name = "Label_Resultados"
        Me.Label_Resultados.Size = New System.Drawing.Size(69, 13)
        Me.Label_Resultados.TabIndex = 406
        Me.Label_Resultados.Text = "Resultados"
        '
        'Label_DetallesProducto
        '
        Me.Label_DetallesProducto.AutoSize = True
        Me.Label_DetallesProducto.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_DetallesProducto.Location = New System.Drawing.Point(12, 196)
        Me.Label_DetallesProducto.Name = "Label_DetallesProducto"
        Me.Label_DetallesProducto.Size = New System.Drawing.Size(128, 13)
        Me.Label_DetallesProducto.TabIndex = 405
        Me.Label_DetallesProducto.Text = "Detalles del producto"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Location = New System.Drawing.Point(524, 490)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(0)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowHeadersWidth = 30
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView1.ShowEditingIcon = False
        Me.DataGridView1.Size = New System.Drawing.Size(326, 40)
        Me.DataGridView1.TabIndex = 348
        '
        'Qx_Label
        '
        Me.Qx_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Qx_Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Qx_Label.Location = New System.Drawing.Point(705, 355)
        Me.Qx_Label.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Qx_Label.Name = "Qx_Label"
        Me.Qx_Label.Size = New System.Drawing.Size(95, 13)
        Me.Qx_Label.TabIndex = 373
        Me.Qx_Label.Text = "-"
        Me.Qx_Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Vel_Max_Unidad_Label
        '
        Me.Vel_Max_Unidad_Label.AutoSize = True
        Me.Vel_Max_Unidad_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vel_Max_Unidad_Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Vel_Max_Unidad_Label.Location = New System.Drawing.Point(799, 309)
        Me.Vel_Max_Unidad_Label.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Vel_Max_Unidad_Label.Name = "Vel_Max_Unidad_Label"
        Me.Vel_Max_Unidad_Label.Size = New System.Drawing.Size(29, 13)
        Me.Vel_Max_Unidad_Label.TabIndex = 364
        Me.Vel_Max_Unidad_Label.Text = "m/s"
        '
        'Vel_Res_Label
        '
        Me.Vel_Res_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vel_Res_Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Vel_Res_Label.Location = New System.Drawing.Point(704, 286)
        Me.Vel_Res_Label.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Vel_Res_Label.Name = "Vel_Res_Label"
        Me.Vel_Res_Label.Size = New System.Drawing.Size(95, 13)
        Me.Vel_Res_Label.TabIndex = 371
        Me.Vel_Res_Label.Text = "-"
        Me.Vel_Res_Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Vel_Max_Label
        '
        Me.Vel_Max_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vel_Max_Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Vel_Max_Label.Location = New System.Drawing.Point(704, 309)
        Me.Vel_Max_Label.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Vel_Max_Label.Name = "Vel_Max_Label"
        Me.Vel_Max_Label.Size = New System.Drawing.Size(95, 13)
        Me.Vel_Max_Label.TabIndex = 365
        Me.Vel_Max_Label.Text = "-"
        Me.Vel_Max_Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Vel_Res_Unidad_Label
        '
        Me.Vel_Res_Unidad_Label.AutoSize = True
        Me.Vel_Res_Unidad_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vel_Res_Unidad_Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Vel_Res_Unidad_Label.Location = New System.Drawing.Point(799, 286)
        Me.Vel_Res_Unidad_Label.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Vel_Res_Unidad_Label.Name = "Vel_Res_Unidad_Label"
        Me.Vel_Res_Unidad_Label.Size = New System.Drawing.Size(29, 13)
        Me.Vel_Res_Unidad_Label.TabIndex = 370
        Me.Vel_Res_Unidad_Label.Text = "m/s"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(800, 332)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(22, 13)
        Me.Label25.TabIndex = 367
        Me.Label25.Text = "ºC"
        '
        'Delta_Tx_Label
        '
        Me.Delta_Tx_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Delta_Tx_Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Delta_Tx_Label.Location = New System.Drawing.Point(705, 332)
        Me.Delta_Tx_Label.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Delta_Tx_Label.Name = "Delta_Tx_Label"
        Me.Delta_Tx_Label.Size = New System.Drawing.Size(95, 13)
        Me.Delta_Tx_Label.TabIndex = 368
        Me.Delta_Tx_Label.Text = "-"
        Me.Delta_Tx_Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Calc_Ak_Label
        '
        Me.Calc_Ak_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Calc_Ak_Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Calc_Ak_Label.Location = New System.Drawing.Point(704, 240)
        Me.Calc_Ak_Label.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Calc_Ak_Label.Name = "Calc_Ak_Label"
        Me.Calc_Ak_Label.Size = New System.Drawing.Size(95, 13)
        Me.Calc_Ak_Label.TabIndex = 358
        Me.Calc_Ak_Label.Text = "-"
        Me.Calc_Ak_Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(799, 240)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(25, 13)
        Me.Label31.TabIndex = 352
        Me.Label31.Text = "m2"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(799, 221)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(37, 13)
        Me.Label29.TabIndex = 354
        Me.Label29.Text = "m3/h"
        '
        'Calc_QporDif_Label
        '
        Me.Calc_QporDif_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Calc_QporDif_Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Calc_QporDif_Label.Location = New System.Drawing.Point(704, 221)
        Me.Calc_QporDif_Label.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Calc_QporDif_Label.Name = "Calc_QporDif_Label"
        Me.Calc_QporDif_Label.Size = New System.Drawing.Size(95, 13)
        Me.Calc_QporDif_Label.TabIndex = 357
        Me.Calc_QporDif_Label.Text = "-"
        Me.Calc_QporDif_Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(799, 263)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(29, 13)
        Me.Label38.TabIndex = 361
        Me.Label38.Text = "m/s"
        '
        'Calc_Vk_Label
        '
        Me.Calc_Vk_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Calc_Vk_Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Calc_Vk_Label.Location = New System.Drawing.Point(704, 263)
        Me.Calc_Vk_Label.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Calc_Vk_Label.Name = "Calc_Vk_Label"
        Me.Calc_Vk_Label.Size = New System.Drawing.Size(95, 13)
        Me.Calc_Vk_Label.TabIndex = 362
        Me.Calc_Vk_Label.Text = "-"
        Me.Calc_Vk_Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_mB2
        '
        Me.Label_mB2.AutoSize = True
        Me.Label_mB2.BackColor = System.Drawing.Color.White
        Me.Label_mB2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_mB2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_mB2.Location = New System.Drawing.Point(273, 94)
        Me.Label_mB2.Name = "Label_mB2"
        Me.Label_mB2.Size = New System.Drawing.Size(18, 13)
        Me.Label_mB2.TabIndex = 403
        Me.Label_mB2.Text = "m"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(126, 94)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(18, 13)
        Me.Label14.TabIndex = 402
        Me.Label14.Text = "m"
        '
        'Label_mB1
        '
        Me.Label_mB1.AutoSize = True
        Me.Label_mB1.BackColor = System.Drawing.Color.White
        Me.Label_mB1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_mB1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_mB1.Location = New System.Drawing.Point(273, 60)
        Me.Label_mB1.Name = "Label_mB1"
        Me.Label_mB1.Size = New System.Drawing.Size(18, 13)
        Me.Label_mB1.TabIndex = 401
        Me.Label_mB1.Text = "m"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(126, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(18, 13)
        Me.Label11.TabIndex = 400
        Me.Label11.Text = "m"
        '
        'Label_Ajuste
        '
        Me.Label_Ajuste.AutoSize = True
        Me.Label_Ajuste.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Ajuste.Location = New System.Drawing.Point(520, 7)
        Me.Label_Ajuste.Name = "Label_Ajuste"
        Me.Label_Ajuste.Size = New System.Drawing.Size(92, 13)
        Me.Label_Ajuste.TabIndex = 399
        Me.Label_Ajuste.Text = "Ajustes difusor"
        '
        'Girar_Button
        '
        Me.Girar_Button.BackgroundImage = My.Resources.Resources.Flecha_G
        Me.Girar_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Girar_Button.Font = New System.Drawing.Font("Wingdings 3", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Girar_Button.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Girar_Button.Location = New System.Drawing.Point(189, 157)
        Me.Girar_Button.Name = "Girar_Button"
        Me.Girar_Button.Size = New System.Drawing.Size(31, 21)
        Me.Girar_Button.TabIndex = 242
        Me.Girar_Button.UseVisualStyleBackColor = True
        '
        'Panel_IV
        '
        Me.Panel_IV.Controls.Add(Me.PanelEsconderIntermedia)
        Me.Panel_IV.Controls.Add(Me.PictureBox1)
        Me.Panel_IV.Controls.Add(Me.Posicion_IV_Label)
        Me.Panel_IV.Controls.Add(Me.Label15)
        Me.Panel_IV.Controls.Add(Me.Label16)
        Me.Panel_IV.Controls.Add(Me.IV_TrackBar)
        Me.Panel_IV.Location = New System.Drawing.Point(519, 30)
        Me.Panel_IV.Name = "Panel_IV"
        Me.Panel_IV.Size = New System.Drawing.Size(90, 113)
        Me.Panel_IV.TabIndex = 231
        '
        'PanelEsconderIntermedia
        '
        Me.PanelEsconderIntermedia.Location = New System.Drawing.Point(26, 54)
        Me.PanelEsconderIntermedia.Name = "PanelEsconderIntermedia"
        Me.PanelEsconderIntermedia.Size = New System.Drawing.Size(59, 26)
        Me.PanelEsconderIntermedia.TabIndex = 220
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.flechas
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Location = New System.Drawing.Point(53, 56)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(25, 21)
        Me.PictureBox1.TabIndex = 221
        Me.PictureBox1.TabStop = False
        '
        'Posicion_IV_Label
        '
        Me.Posicion_IV_Label.AutoSize = True
        Me.Posicion_IV_Label.Location = New System.Drawing.Point(11, 6)
        Me.Posicion_IV_Label.Name = "Posicion_IV_Label"
        Me.Posicion_IV_Label.Size = New System.Drawing.Size(53, 13)
        Me.Posicion_IV_Label.TabIndex = 218
        Me.Posicion_IV_Label.Text = "Posición"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Wingdings", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label15.Location = New System.Drawing.Point(52, 80)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(31, 27)
        Me.Label15.TabIndex = 172
        Me.Label15.Text = "T"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Wingdings", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(50, 27)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(31, 24)
        Me.Label16.TabIndex = 171
        Me.Label16.Text = "R"
        '
        'IV_TrackBar
        '
        Me.IV_TrackBar.LargeChange = 1
        Me.IV_TrackBar.Location = New System.Drawing.Point(5, 27)
        Me.IV_TrackBar.Maximum = 3
        Me.IV_TrackBar.Minimum = 1
        Me.IV_TrackBar.Name = "IV_TrackBar"
        Me.IV_TrackBar.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.IV_TrackBar.Size = New System.Drawing.Size(42, 78)
        Me.IV_TrackBar.TabIndex = 170
        Me.IV_TrackBar.Value = 1
        '
        'Panel_Direccion
        '
        Me.Panel_Direccion.Controls.Add(Me.Panel_AjusteDireccion)
        Me.Panel_Direccion.Controls.Add(Me.Direccion_Label)
        Me.Panel_Direccion.Controls.Add(Me.Fila_ComboBox)
        Me.Panel_Direccion.Controls.Add(Me.Texto_Fila_Label)
        Me.Panel_Direccion.Controls.Add(Me.Columna_ComboBox)
        Me.Panel_Direccion.Controls.Add(Me.Texto_Columna_Label)
        Me.Panel_Direccion.Location = New System.Drawing.Point(613, 28)
        Me.Panel_Direccion.Name = "Panel_Direccion"
        Me.Panel_Direccion.Size = New System.Drawing.Size(186, 143)
        Me.Panel_Direccion.TabIndex = 232
        '
        'Panel_AjusteDireccion
        '
        Me.Panel_AjusteDireccion.Controls.Add(Me.Panel_AjusteOrientacionVias)
        Me.Panel_AjusteDireccion.Controls.Add(Me.CheckBox_FlujoTurbulento)
        Me.Panel_AjusteDireccion.Location = New System.Drawing.Point(5, 62)
        Me.Panel_AjusteDireccion.Name = "Panel_AjusteDireccion"
        Me.Panel_AjusteDireccion.Size = New System.Drawing.Size(175, 77)
        Me.Panel_AjusteDireccion.TabIndex = 222
        '
        'Panel_AjusteOrientacionVias
        '
        Me.Panel_AjusteOrientacionVias.Controls.Add(Me.Label_ViasIzquierda)
        Me.Panel_AjusteOrientacionVias.Controls.Add(Me.Label_ViasDerecha)
        Me.Panel_AjusteOrientacionVias.Controls.Add(Me.TrackBar_Direccion)
        Me.Panel_AjusteOrientacionVias.Controls.Add(Me.PictureBox_FlechaDerecha)
        Me.Panel_AjusteOrientacionVias.Controls.Add(Me.PictureBox_FlechaIzquierda)
        Me.Panel_AjusteOrientacionVias.Location = New System.Drawing.Point(0, 0)
        Me.Panel_AjusteOrientacionVias.Name = "Panel_AjusteOrientacionVias"
        Me.Panel_AjusteOrientacionVias.Size = New System.Drawing.Size(175, 53)
        Me.Panel_AjusteOrientacionVias.TabIndex = 238
        '
        'Label_ViasIzquierda
        '
        Me.Label_ViasIzquierda.AutoSize = True
        Me.Label_ViasIzquierda.Location = New System.Drawing.Point(32, 13)
        Me.Label_ViasIzquierda.Name = "Label_ViasIzquierda"
        Me.Label_ViasIzquierda.Size = New System.Drawing.Size(12, 13)
        Me.Label_ViasIzquierda.TabIndex = 240
        Me.Label_ViasIzquierda.Text = "-"
        '
        'Label_ViasDerecha
        '
        Me.Label_ViasDerecha.AutoSize = True
        Me.Label_ViasDerecha.Location = New System.Drawing.Point(132, 12)
        Me.Label_ViasDerecha.Name = "Label_ViasDerecha"
        Me.Label_ViasDerecha.Size = New System.Drawing.Size(12, 13)
        Me.Label_ViasDerecha.TabIndex = 239
        Me.Label_ViasDerecha.Text = "-"
        '
        'TrackBar_Direccion
        '
        Me.TrackBar_Direccion.BackColor = System.Drawing.Color.White
        Me.TrackBar_Direccion.Location = New System.Drawing.Point(48, 5)
        Me.TrackBar_Direccion.Maximum = 8
        Me.TrackBar_Direccion.Name = "TrackBar_Direccion"
        Me.TrackBar_Direccion.Size = New System.Drawing.Size(84, 42)
        Me.TrackBar_Direccion.TabIndex = 238
        '
        'PictureBox_FlechaDerecha
        '
        Me.PictureBox_FlechaDerecha.BackgroundImage = My.Resources.Resources.Flecha_1
        Me.PictureBox_FlechaDerecha.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox_FlechaDerecha.Location = New System.Drawing.Point(147, 10)
        Me.PictureBox_FlechaDerecha.Name = "PictureBox_FlechaDerecha"
        Me.PictureBox_FlechaDerecha.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox_FlechaDerecha.TabIndex = 241
        Me.PictureBox_FlechaDerecha.TabStop = False
        '
        'PictureBox_FlechaIzquierda
        '
        Me.PictureBox_FlechaIzquierda.BackgroundImage = My.Resources.Resources.Flecha_3
        Me.PictureBox_FlechaIzquierda.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox_FlechaIzquierda.Location = New System.Drawing.Point(7, 11)
        Me.PictureBox_FlechaIzquierda.Name = "PictureBox_FlechaIzquierda"
        Me.PictureBox_FlechaIzquierda.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox_FlechaIzquierda.TabIndex = 242
        Me.PictureBox_FlechaIzquierda.TabStop = False
        '
        'CheckBox_FlujoTurbulento
        '
        Me.CheckBox_FlujoTurbulento.AutoSize = True
        Me.CheckBox_FlujoTurbulento.Location = New System.Drawing.Point(9, 52)
        Me.CheckBox_FlujoTurbulento.Name = "CheckBox_FlujoTurbulento"
        Me.CheckBox_FlujoTurbulento.Size = New System.Drawing.Size(115, 17)
        Me.CheckBox_FlujoTurbulento.TabIndex = 229
        Me.CheckBox_FlujoTurbulento.Text = "Flujo turbulento"
        Me.CheckBox_FlujoTurbulento.UseVisualStyleBackColor = True
        '
        'Direccion_Label
        '
        Me.Direccion_Label.AutoSize = True
        Me.Direccion_Label.Location = New System.Drawing.Point(11, 8)
        Me.Direccion_Label.Name = "Direccion_Label"
        Me.Direccion_Label.Size = New System.Drawing.Size(73, 13)
        Me.Direccion_Label.TabIndex = 218
        Me.Direccion_Label.Text = "Direcciones"
        '
        'Fila_ComboBox
        '
        Me.Fila_ComboBox.FormattingEnabled = True
        Me.Fila_ComboBox.Location = New System.Drawing.Point(41, 33)
        Me.Fila_ComboBox.Name = "Fila_ComboBox"
        Me.Fila_ComboBox.Size = New System.Drawing.Size(42, 21)
        Me.Fila_ComboBox.TabIndex = 0
        '
        'Texto_Fila_Label
        '
        Me.Texto_Fila_Label.AutoSize = True
        Me.Texto_Fila_Label.Location = New System.Drawing.Point(12, 37)
        Me.Texto_Fila_Label.Name = "Texto_Fila_Label"
        Me.Texto_Fila_Label.Size = New System.Drawing.Size(26, 13)
        Me.Texto_Fila_Label.TabIndex = 3
        Me.Texto_Fila_Label.Text = "Fila"
        '
        'Columna_ComboBox
        '
        Me.Columna_ComboBox.FormattingEnabled = True
        Me.Columna_ComboBox.Location = New System.Drawing.Point(126, 33)
        Me.Columna_ComboBox.Name = "Columna_ComboBox"
        Me.Columna_ComboBox.Size = New System.Drawing.Size(42, 21)
        Me.Columna_ComboBox.TabIndex = 4
        '
        'Texto_Columna_Label
        '
        Me.Texto_Columna_Label.AutoSize = True
        Me.Texto_Columna_Label.Location = New System.Drawing.Point(96, 37)
        Me.Texto_Columna_Label.Name = "Texto_Columna_Label"
        Me.Texto_Columna_Label.Size = New System.Drawing.Size(30, 13)
        Me.Texto_Columna_Label.TabIndex = 5
        Me.Texto_Columna_Label.Text = "Col."
        '
        'Panel_Horizontal
        '
        Me.Panel_Horizontal.Controls.Add(Me.Horizontal_Label)
        Me.Panel_Horizontal.Controls.Add(Me.H_NumericUpDown)
        Me.Panel_Horizontal.Controls.Add(Me.Label4)
        Me.Panel_Horizontal.Location = New System.Drawing.Point(521, 36)
        Me.Panel_Horizontal.Name = "Panel_Horizontal"
        Me.Panel_Horizontal.Size = New System.Drawing.Size(156, 51)
        Me.Panel_Horizontal.TabIndex = 230
        '
        'Horizontal_Label
        '
        Me.Horizontal_Label.AutoSize = True
        Me.Horizontal_Label.Location = New System.Drawing.Point(8, 6)
        Me.Horizontal_Label.Name = "Horizontal_Label"
        Me.Horizontal_Label.Size = New System.Drawing.Size(64, 13)
        Me.Horizontal_Label.TabIndex = 217
        Me.Horizontal_Label.Text = "Horizontal"
        '
        'H_NumericUpDown
        '
        Me.H_NumericUpDown.Location = New System.Drawing.Point(9, 26)
        Me.H_NumericUpDown.Name = "H_NumericUpDown"
        Me.H_NumericUpDown.Size = New System.Drawing.Size(47, 21)
        Me.H_NumericUpDown.TabIndex = 170
        Me.H_NumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(62, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 16)
        Me.Label4.TabIndex = 210
        Me.Label4.Text = "º"
        '
        'Panel_Vertical
        '
        Me.Panel_Vertical.Controls.Add(Me.Vertical_Label)
        Me.Panel_Vertical.Controls.Add(Me.V_NumericUpDown)
        Me.Panel_Vertical.Controls.Add(Me.Label5)
        Me.Panel_Vertical.Location = New System.Drawing.Point(521, 89)
        Me.Panel_Vertical.Name = "Panel_Vertical"
        Me.Panel_Vertical.Size = New System.Drawing.Size(142, 46)
        Me.Panel_Vertical.TabIndex = 229
        '
        'Vertical_Label
        '
        Me.Vertical_Label.AutoSize = True
        Me.Vertical_Label.Location = New System.Drawing.Point(8, 5)
        Me.Vertical_Label.Name = "Vertical_Label"
        Me.Vertical_Label.Size = New System.Drawing.Size(50, 13)
        Me.Vertical_Label.TabIndex = 218
        Me.Vertical_Label.Text = "Vertical"
        '
        'V_NumericUpDown
        '
        Me.V_NumericUpDown.Location = New System.Drawing.Point(11, 21)
        Me.V_NumericUpDown.Name = "V_NumericUpDown"
        Me.V_NumericUpDown.Size = New System.Drawing.Size(47, 21)
        Me.V_NumericUpDown.TabIndex = 211
        Me.V_NumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(62, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 16)
        Me.Label5.TabIndex = 212
        Me.Label5.Text = "º"
        '
        'Ampliar_Foto_button
        '
        Me.Ampliar_Foto_button.AutoSize = True
        Me.Ampliar_Foto_button.BackColor = System.Drawing.Color.White
        Me.Ampliar_Foto_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ampliar_Foto_button.Location = New System.Drawing.Point(262, 447)
        Me.Ampliar_Foto_button.Name = "Ampliar_Foto_button"
        Me.Ampliar_Foto_button.Size = New System.Drawing.Size(19, 13)
        Me.Ampliar_Foto_button.TabIndex = 392
        Me.Ampliar_Foto_button.Text = "[+]"
        '
        'NFilas_ComboBox
        '
        Me.NFilas_ComboBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NFilas_ComboBox.FormattingEnabled = True
        Me.NFilas_ComboBox.Location = New System.Drawing.Point(75, 27)
        Me.NFilas_ComboBox.Name = "NFilas_ComboBox"
        Me.NFilas_ComboBox.Size = New System.Drawing.Size(47, 21)
        Me.NFilas_ComboBox.TabIndex = 203
        '
        'NColumnas_ComboBox
        '
        Me.NColumnas_ComboBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NColumnas_ComboBox.FormattingEnabled = True
        Me.NColumnas_ComboBox.Location = New System.Drawing.Point(224, 26)
        Me.NColumnas_ComboBox.Name = "NColumnas_ComboBox"
        Me.NColumnas_ComboBox.Size = New System.Drawing.Size(47, 21)
        Me.NColumnas_ComboBox.TabIndex = 205
        '
        'Bcolumnas_Text
        '
        Me.Bcolumnas_Text.AutoSize = True
        Me.Bcolumnas_Text.BackColor = System.Drawing.Color.White
        Me.Bcolumnas_Text.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bcolumnas_Text.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Bcolumnas_Text.Location = New System.Drawing.Point(186, 96)
        Me.Bcolumnas_Text.Name = "Bcolumnas_Text"
        Me.Bcolumnas_Text.Size = New System.Drawing.Size(35, 13)
        Me.Bcolumnas_Text.TabIndex = 240
        Me.Bcolumnas_Text.Text = "B2 ="
        '
        'Bcolumnas_NumericUpDown
        '
        Me.Bcolumnas_NumericUpDown.DecimalPlaces = 1
        Me.Bcolumnas_NumericUpDown.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bcolumnas_NumericUpDown.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Bcolumnas_NumericUpDown.Location = New System.Drawing.Point(224, 92)
        Me.Bcolumnas_NumericUpDown.Name = "Bcolumnas_NumericUpDown"
        Me.Bcolumnas_NumericUpDown.Size = New System.Drawing.Size(47, 21)
        Me.Bcolumnas_NumericUpDown.TabIndex = 238
        Me.Bcolumnas_NumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Acolumnas_Text
        '
        Me.Acolumnas_Text.AutoSize = True
        Me.Acolumnas_Text.BackColor = System.Drawing.Color.White
        Me.Acolumnas_Text.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Acolumnas_Text.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Acolumnas_Text.Location = New System.Drawing.Point(28, 96)
        Me.Acolumnas_Text.Name = "Acolumnas_Text"
        Me.Acolumnas_Text.Size = New System.Drawing.Size(35, 13)
        Me.Acolumnas_Text.TabIndex = 239
        Me.Acolumnas_Text.Text = "A2 ="
        '
        'Especificacion_Label
        '
        Me.Especificacion_Label.Location = New System.Drawing.Point(302, 229)
        Me.Especificacion_Label.Name = "Especificacion_Label"
        Me.Especificacion_Label.Size = New System.Drawing.Size(212, 87)
        Me.Especificacion_Label.TabIndex = 391
        Me.Especificacion_Label.Text = "Especificacion_Label"
        '
        'FichaTecnica_ListView
        '
        Me.FichaTecnica_ListView.BackColor = System.Drawing.Color.White
        Me.FichaTecnica_ListView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FichaTecnica_ListView.Location = New System.Drawing.Point(305, 326)
        Me.FichaTecnica_ListView.Name = "FichaTecnica_ListView"
        Me.FichaTecnica_ListView.Size = New System.Drawing.Size(212, 111)
        Me.FichaTecnica_ListView.TabIndex = 389
        Me.FichaTecnica_ListView.UseCompatibleStateImageBehavior = False
        Me.FichaTecnica_ListView.View = System.Windows.Forms.View.List
        '
        'Bfilas_NumericUpDown
        '
        Me.Bfilas_NumericUpDown.DecimalPlaces = 1
        Me.Bfilas_NumericUpDown.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bfilas_NumericUpDown.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Bfilas_NumericUpDown.Location = New System.Drawing.Point(224, 58)
        Me.Bfilas_NumericUpDown.Name = "Bfilas_NumericUpDown"
        Me.Bfilas_NumericUpDown.Size = New System.Drawing.Size(47, 21)
        Me.Bfilas_NumericUpDown.TabIndex = 234
        Me.Bfilas_NumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GeometriaAuto_Button
        '
        Me.GeometriaAuto_Button.Location = New System.Drawing.Point(224, 157)
        Me.GeometriaAuto_Button.Name = "GeometriaAuto_Button"
        Me.GeometriaAuto_Button.Size = New System.Drawing.Size(46, 21)
        Me.GeometriaAuto_Button.TabIndex = 243
        Me.GeometriaAuto_Button.Text = "Auto"
        Me.GeometriaAuto_Button.UseVisualStyleBackColor = True
        '
        'Afilas_NumericUpDown
        '
        Me.Afilas_NumericUpDown.DecimalPlaces = 1
        Me.Afilas_NumericUpDown.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Afilas_NumericUpDown.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Afilas_NumericUpDown.Location = New System.Drawing.Point(75, 60)
        Me.Afilas_NumericUpDown.Name = "Afilas_NumericUpDown"
        Me.Afilas_NumericUpDown.Size = New System.Drawing.Size(47, 21)
        Me.Afilas_NumericUpDown.TabIndex = 233
        Me.Afilas_NumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Disposicion_Label
        '
        Me.Disposicion_Label.AutoSize = True
        Me.Disposicion_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Disposicion_Label.Location = New System.Drawing.Point(12, 7)
        Me.Disposicion_Label.Name = "Disposicion_Label"
        Me.Disposicion_Label.Size = New System.Drawing.Size(71, 13)
        Me.Disposicion_Label.TabIndex = 241
        Me.Disposicion_Label.Text = "Disposición"
        '
        'Afilas_Text
        '
        Me.Afilas_Text.AutoSize = True
        Me.Afilas_Text.BackColor = System.Drawing.Color.White
        Me.Afilas_Text.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Afilas_Text.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Afilas_Text.Location = New System.Drawing.Point(28, 62)
        Me.Afilas_Text.Name = "Afilas_Text"
        Me.Afilas_Text.Size = New System.Drawing.Size(35, 13)
        Me.Afilas_Text.TabIndex = 235
        Me.Afilas_Text.Text = "A1 ="
        '
        'Bfilas_Text
        '
        Me.Bfilas_Text.AutoSize = True
        Me.Bfilas_Text.BackColor = System.Drawing.Color.White
        Me.Bfilas_Text.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bfilas_Text.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Bfilas_Text.Location = New System.Drawing.Point(186, 62)
        Me.Bfilas_Text.Name = "Bfilas_Text"
        Me.Bfilas_Text.Size = New System.Drawing.Size(35, 13)
        Me.Bfilas_Text.TabIndex = 236
        Me.Bfilas_Text.Text = "B1 ="
        '
        'Texto_Filas_Label
        '
        Me.Texto_Filas_Label.AutoSize = True
        Me.Texto_Filas_Label.BackColor = System.Drawing.Color.White
        Me.Texto_Filas_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Texto_Filas_Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Texto_Filas_Label.Location = New System.Drawing.Point(18, 30)
        Me.Texto_Filas_Label.Name = "Texto_Filas_Label"
        Me.Texto_Filas_Label.Size = New System.Drawing.Size(45, 13)
        Me.Texto_Filas_Label.TabIndex = 210
        Me.Texto_Filas_Label.Text = "Filas ="
        '
        'Panel_Instalacion
        '
        Me.Panel_Instalacion.Controls.Add(Me.Panel_AnguloInstalacion)
        Me.Panel_Instalacion.Controls.Add(Me.Texto_Altura_Label)
        Me.Panel_Instalacion.Controls.Add(Me.Altura_NumericUpDown)
        Me.Panel_Instalacion.Controls.Add(Me.Label8)
        Me.Panel_Instalacion.Location = New System.Drawing.Point(6, 120)
        Me.Panel_Instalacion.Name = "Panel_Instalacion"
        Me.Panel_Instalacion.Size = New System.Drawing.Size(291, 31)
        Me.Panel_Instalacion.TabIndex = 225
        '
        'Panel_AnguloInstalacion
        '
        Me.Panel_AnguloInstalacion.Controls.Add(Me.Label9)
        Me.Panel_AnguloInstalacion.Controls.Add(Me.Label1)
        Me.Panel_AnguloInstalacion.Controls.Add(Me.AnguloInstalacion_NumericUpDown)
        Me.Panel_AnguloInstalacion.Location = New System.Drawing.Point(180, 3)
        Me.Panel_AnguloInstalacion.Name = "Panel_AnguloInstalacion"
        Me.Panel_AnguloInstalacion.Size = New System.Drawing.Size(99, 28)
        Me.Panel_AnguloInstalacion.TabIndex = 210
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(11, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(26, 16)
        Me.Label9.TabIndex = 208
        Me.Label9.Text = "a ="
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(83, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 16)
        Me.Label1.TabIndex = 209
        Me.Label1.Text = "º"
        '
        'AnguloInstalacion_NumericUpDown
        '
        Me.AnguloInstalacion_NumericUpDown.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnguloInstalacion_NumericUpDown.Increment = New Decimal(New Integer() {45, 0, 0, 0})
        Me.AnguloInstalacion_NumericUpDown.Location = New System.Drawing.Point(38, 4)
        Me.AnguloInstalacion_NumericUpDown.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.AnguloInstalacion_NumericUpDown.Minimum = New Decimal(New Integer() {180, 0, 0, -2147483648})
        Me.AnguloInstalacion_NumericUpDown.Name = "AnguloInstalacion_NumericUpDown"
        Me.AnguloInstalacion_NumericUpDown.Size = New System.Drawing.Size(46, 21)
        Me.AnguloInstalacion_NumericUpDown.TabIndex = 207
        Me.AnguloInstalacion_NumericUpDown.Tag = ""
        Me.AnguloInstalacion_NumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Texto_Altura_Label
        '
        Me.Texto_Altura_Label.AutoSize = True
        Me.Texto_Altura_Label.BackColor = System.Drawing.Color.White
        Me.Texto_Altura_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Texto_Altura_Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Texto_Altura_Label.Location = New System.Drawing.Point(3, 8)
        Me.Texto_Altura_Label.Name = "Texto_Altura_Label"
        Me.Texto_Altura_Label.Size = New System.Drawing.Size(54, 13)
        Me.Texto_Altura_Label.TabIndex = 205
        Me.Texto_Altura_Label.Text = "Altura ="
        '
        'Altura_NumericUpDown
        '
        Me.Altura_NumericUpDown.DecimalPlaces = 1
        Me.Altura_NumericUpDown.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Altura_NumericUpDown.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Altura_NumericUpDown.Location = New System.Drawing.Point(69, 6)
        Me.Altura_NumericUpDown.Name = "Altura_NumericUpDown"
        Me.Altura_NumericUpDown.Size = New System.Drawing.Size(47, 21)
        Me.Altura_NumericUpDown.TabIndex = 204
        Me.Altura_NumericUpDown.Tag = ""
        Me.Altura_NumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(120, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(18, 13)
        Me.Label8.TabIndex = 206
        Me.Label8.Text = "m"
        '
        'Ampliar_Label
        '
        Me.Ampliar_Label.AutoSize = True
        Me.Ampliar_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ampliar_Label.Location = New System.Drawing.Point(490, 173)
        Me.Ampliar_Label.Name = "Ampliar_Label"
        Me.Ampliar_Label.Size = New System.Drawing.Size(19, 13)
        Me.Ampliar_Label.TabIndex = 225
        Me.Ampliar_Label.Text = "[+]"
        '
        'Texto_Columnas_Label
        '
        Me.Texto_Columnas_Label.AutoSize = True
        Me.Texto_Columnas_Label.BackColor = System.Drawing.Color.White
        Me.Texto_Columnas_Label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Texto_Columnas_Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Texto_Columnas_Label.Location = New System.Drawing.Point(143, 30)
        Me.Texto_Columnas_Label.Name = "Texto_Columnas_Label"
        Me.Texto_Columnas_Label.Size = New System.Drawing.Size(77, 13)
        Me.Texto_Columnas_Label.TabIndex = 211
        Me.Texto_Columnas_Label.Text = "Columnas ="
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(126, 30)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(14, 13)
        Me.Label10.TabIndex = 204
        Me.Label10.Text = "x"
        '
        'Acolumnas_NumericUpDown
        '
        Me.Acolumnas_NumericUpDown.DecimalPlaces = 1
        Me.Acolumnas_NumericUpDown.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Acolumnas_NumericUpDown.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Acolumnas_NumericUpDown.Location = New System.Drawing.Point(75, 92)
        Me.Acolumnas_NumericUpDown.Name = "Acolumnas_NumericUpDown"
        Me.Acolumnas_NumericUpDown.Size = New System.Drawing.Size(47, 21)
        Me.Acolumnas_NumericUpDown.TabIndex = 237
        Me.Acolumnas_NumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Imagen_PictureBox
        '
        Me.Imagen_PictureBox.BackColor = System.Drawing.Color.White
        Me.Imagen_PictureBox.InitialImage = Nothing
        Me.Imagen_PictureBox.Location = New System.Drawing.Point(0, 214)
        Me.Imagen_PictureBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Imagen_PictureBox.Name = "Imagen_PictureBox"
        Me.Imagen_PictureBox.Size = New System.Drawing.Size(291, 258)
        Me.Imagen_PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Imagen_PictureBox.TabIndex = 390
        Me.Imagen_PictureBox.TabStop = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape5, Me.LineShape_Ajuste, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(856, 537)
        Me.ShapeContainer1.TabIndex = 404
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 584
        Me.LineShape2.X2 = 846
        Me.LineShape2.Y1 = 203
        Me.LineShape2.Y2 = 203
        '
        'LineShape5
        '
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 143
        Me.LineShape5.X2 = 506
        Me.LineShape5.Y1 = 203
        Me.LineShape5.Y2 = 203
        '
        'LineShape_Ajuste
        '
        Me.LineShape_Ajuste.Name = "LineShape_Ajuste"
        Me.LineShape_Ajuste.X1 = 610
        Me.LineShape_Ajuste.X2 = 846
        Me.LineShape_Ajuste.Y1 = 15
        Me.LineShape_Ajuste.Y2 = 15
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 80
        Me.LineShape1.X2 = 506
        Me.LineShape1.Y1 = 15
        Me.LineShape1.Y2 = 15
        '
        'REF2
        '
        Me.REF2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.REF2.Location = New System.Drawing.Point(302, 212)
        Me.REF2.Name = "REF2"
        Me.REF2.Size = New System.Drawing.Size(212, 19)
        Me.REF2.TabIndex = 396
        Me.REF2.Text = "ref"
        '
        'Geometria_Planta_XY_PictureBox
        '
        Me.Geometria_Planta_XY_PictureBox.BackColor = System.Drawing.Color.White
        Me.Geometria_Planta_XY_PictureBox.Location = New System.Drawing.Point(294, 16)
        Me.Geometria_Planta_XY_PictureBox.Name = "Geometria_Planta_XY_PictureBox"
        Me.Geometria_Planta_XY_PictureBox.Size = New System.Drawing.Size(217, 178)
        Me.Geometria_Planta_XY_PictureBox.TabIndex = 221
        Me.Geometria_Planta_XY_PictureBox.TabStop = False
        '
        'Label_CaudalTemperatura
        '
        Me.Label_CaudalTemperatura.AutoSize = True
        Me.Label_CaudalTemperatura.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_CaudalTemperatura.Location = New System.Drawing.Point(17, 5)
        Me.Label_CaudalTemperatura.Name = "Label_CaudalTemperatura"
        Me.Label_CaudalTemperatura.Size = New System.Drawing.Size(134, 13)
        Me.Label_CaudalTemperatura.TabIndex = 242
        Me.Label_CaudalTemperatura.Text = "Caudal / Temperatura"
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 95
        Me.LineShape3.X2 = 289
        Me.LineShape3.Y1 = 12
        Me.LineShape3.Y2 = 12
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape4, Me.LineShape3})
        Me.ShapeContainer3.Size = New System.Drawing.Size(875, 656)
        Me.ShapeContainer3.TabIndex = 243
        Me.ShapeContainer3.TabStop = False
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 361
        Me.LineShape4.X2 = 846
        Me.LineShape4.Y1 = 12
        Me.LineShape4.Y2 = 12
        '
        'Label_Difusor
        '
        Me.Label_Difusor.AutoSize = True
        Me.Label_Difusor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Difusor.Location = New System.Drawing.Point(309, 5)
        Me.Label_Difusor.Name = "Label_Difusor"
        Me.Label_Difusor.Size = New System.Drawing.Size(48, 13)
        Me.Label_Difusor.TabIndex = 244
        Me.Label_Difusor.Text = "Difusor"
        '
        'Articulo_Panel
        '
        Me.Articulo_Panel.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Articulo_Panel.Controls.Add(Me.Label_Carrito)
        Me.Articulo_Panel.Controls.Add(Me.DefinirProductoOV_Button)
        Me.Articulo_Panel.Controls.Add(Me.Carrito_Pb)
        Me.Articulo_Panel.Location = New System.Drawing.Point(709, 19)
        Me.Articulo_Panel.Name = "Articulo_Panel"
        Me.Articulo_Panel.Size = New System.Drawing.Size(143, 49)
        Me.Articulo_Panel.TabIndex = 247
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
        'SeleccionarDifusor_Button
        '
        Me.SeleccionarDifusor_Button.BackgroundImage = My.Resources.Resources.ver
        Me.SeleccionarDifusor_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.SeleccionarDifusor_Button.Location = New System.Drawing.Point(631, 23)
        Me.SeleccionarDifusor_Button.Name = "SeleccionarDifusor_Button"
        Me.SeleccionarDifusor_Button.Size = New System.Drawing.Size(28, 27)
        Me.SeleccionarDifusor_Button.TabIndex = 177
        Me.SeleccionarDifusor_Button.UseVisualStyleBackColor = True
        '
        'Cancelar_Button
        '
        Me.Cancelar_Button.BackgroundImage = My.Resources.Resources.delete
        Me.Cancelar_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Cancelar_Button.Location = New System.Drawing.Point(662, 23)
        Me.Cancelar_Button.Name = "Cancelar_Button"
        Me.Cancelar_Button.Size = New System.Drawing.Size(29, 27)
        Me.Cancelar_Button.TabIndex = 178
        Me.Cancelar_Button.UseVisualStyleBackColor = True
        '
        'Form_Impulsion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(875, 656)
        Me.ControlBox = False
        Me.Controls.Add(Me.Articulo_Panel)
        Me.Controls.Add(Me.Label_Difusor)
        Me.Controls.Add(Me.SeleccionarDifusor_Button)
        Me.Controls.Add(Me.Cancelar_Button)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label_CaudalTemperatura)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Calc_PotenciaW_Label)
        Me.Controls.Add(Me.Panel_AjusteGeometriaResultados)
        Me.Controls.Add(Me.Texto_Potencia_Label)
        Me.Controls.Add(Me.Calc_PotenciaWM2_Label)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Delta_T_NumericBox)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Texto_Caudal_Label)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Q_Total_TextBox)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Calc_Renovaciones_Hora_Label)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Panel_Medidas)
        Me.Controls.Add(Me.ShapeContainer3)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form_Impulsion"
        CType(Me.Delta_T_NumericBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Medidas.ResumeLayout(False)
        Me.Panel_Medidas.PerformLayout()
        Me.Panel_Altura.ResumeLayout(False)
        Me.Panel_Altura.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel_AjusteGeometriaResultados.ResumeLayout(False)
        Me.Panel_AjusteGeometriaResultados.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_IV.ResumeLayout(False)
        Me.Panel_IV.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IV_TrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Direccion.ResumeLayout(False)
        Me.Panel_Direccion.PerformLayout()
        Me.Panel_AjusteDireccion.ResumeLayout(False)
        Me.Panel_AjusteDireccion.PerformLayout()
        Me.Panel_AjusteOrientacionVias.ResumeLayout(False)
        Me.Panel_AjusteOrientacionVias.PerformLayout()
        CType(Me.TrackBar_Direccion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_FlechaDerecha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_FlechaIzquierda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Horizontal.ResumeLayout(False)
        Me.Panel_Horizontal.PerformLayout()
        CType(Me.H_NumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Vertical.ResumeLayout(False)
        Me.Panel_Vertical.PerformLayout()
        CType(Me.V_NumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bcolumnas_NumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bfilas_NumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Afilas_NumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Instalacion.ResumeLayout(False)
        Me.Panel_Instalacion.PerformLayout()
        Me.Panel_AnguloInstalacion.ResumeLayout(False)
        Me.Panel_AnguloInstalacion.PerformLayout()
        CType(Me.AnguloInstalacion_NumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Altura_NumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Acolumnas_NumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Imagen_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Geometria_Planta_XY_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Articulo_Panel.ResumeLayout(False)
        Me.Articulo_Panel.PerformLayout()
        CType(Me.Carrito_Pb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
