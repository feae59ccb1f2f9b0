<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Parametros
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Parametros))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.Impresion_TabPage = New System.Windows.Forms.TabPage
        Me.GroupBox_Proyecto = New System.Windows.Forms.GroupBox
        Me.CheckBox_Listado = New System.Windows.Forms.CheckBox
        Me.CheckBox_Proyecto = New System.Windows.Forms.CheckBox
        Me.Clave_Panel = New System.Windows.Forms.Panel
        Me.Label_Codigo = New System.Windows.Forms.Label
        Me.Label_Codigo_Titulo = New System.Windows.Forms.Label
        Me.Label_Activado = New System.Windows.Forms.Label
        Me.PasswordLabel = New System.Windows.Forms.Label
        Me.PasswordTextBox = New System.Windows.Forms.TextBox
        Me.ActivarImpresion_Button = New System.Windows.Forms.Button
        Me.TipoInforme_GroupBox = New System.Windows.Forms.GroupBox
        Me.InformeAmpliado_RadioButton = New System.Windows.Forms.RadioButton
        Me.InformeNormal_RadioButon = New System.Windows.Forms.RadioButton
        Me.Idioma_TabPage = New System.Windows.Forms.TabPage
        Me.Idioma_GroupBox = New System.Windows.Forms.GroupBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.NederlandseRadioButton = New System.Windows.Forms.RadioButton
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.English_RadioButton = New System.Windows.Forms.RadioButton
        Me.Francais_RadioButton = New System.Windows.Forms.RadioButton
        Me.Espanol_RadioButton = New System.Windows.Forms.RadioButton
        Me.Unidades_TabPage = New System.Windows.Forms.TabPage
        Me.PreciosSIG_GroupBox = New System.Windows.Forms.GroupBox
        Me.ComentariosFicom_CheckBox = New System.Windows.Forms.CheckBox
        Me.VerPrecios_CheckBox = New System.Windows.Forms.CheckBox
        Me.GroupBox_Velocidad = New System.Windows.Forms.GroupBox
        Me.RadioButton_Vmax = New System.Windows.Forms.RadioButton
        Me.RadioButton_Vres = New System.Windows.Forms.RadioButton
        Me.Nivel_presion_GroupBox = New System.Windows.Forms.GroupBox
        Me.Potencia_RadioButton = New System.Windows.Forms.RadioButton
        Me.Presion_RadioButton = New System.Windows.Forms.RadioButton
        Me.Unidad_GroupBox = New System.Windows.Forms.GroupBox
        Me.NR_RadioButton = New System.Windows.Forms.RadioButton
        Me.dBA_RadioButton = New System.Windows.Forms.RadioButton
        Me.Aceptar_Button = New System.Windows.Forms.Button
        Me.Cancelar_Button = New System.Windows.Forms.Button
        Me.Panel_Marca = New System.Windows.Forms.Panel
        Me.Marca_Label = New System.Windows.Forms.Label
        Me.Marca_ComboBox = New System.Windows.Forms.ComboBox
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.Impresion_TabPage.SuspendLayout()
        Me.GroupBox_Proyecto.SuspendLayout()
        Me.Clave_Panel.SuspendLayout()
        Me.TipoInforme_GroupBox.SuspendLayout()
        Me.Idioma_TabPage.SuspendLayout()
        Me.Idioma_GroupBox.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Unidades_TabPage.SuspendLayout()
        Me.PreciosSIG_GroupBox.SuspendLayout()
        Me.GroupBox_Velocidad.SuspendLayout()
        Me.Nivel_presion_GroupBox.SuspendLayout()
        Me.Unidad_GroupBox.SuspendLayout()
        Me.Panel_Marca.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabControl)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Panel2.Controls.Add(Me.Aceptar_Button)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Cancelar_Button)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel_Marca)
        Me.SplitContainer1.Size = New System.Drawing.Size(568, 353)
        Me.SplitContainer1.SplitterDistance = 310
        Me.SplitContainer1.TabIndex = 2
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.Impresion_TabPage)
        Me.TabControl.Controls.Add(Me.Idioma_TabPage)
        Me.TabControl.Controls.Add(Me.Unidades_TabPage)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 0)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(568, 310)
        Me.TabControl.TabIndex = 2
        '
        'Impresion_TabPage
        '
        Me.Impresion_TabPage.Controls.Add(Me.GroupBox_Proyecto)
        Me.Impresion_TabPage.Controls.Add(Me.Clave_Panel)
        Me.Impresion_TabPage.Controls.Add(Me.TipoInforme_GroupBox)
        Me.Impresion_TabPage.Location = New System.Drawing.Point(4, 22)
        Me.Impresion_TabPage.Name = "Impresion_TabPage"
        Me.Impresion_TabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.Impresion_TabPage.Size = New System.Drawing.Size(560, 284)
        Me.Impresion_TabPage.TabIndex = 0
        Me.Impresion_TabPage.Text = "Impresión"
        Me.Impresion_TabPage.UseVisualStyleBackColor = True
        '
        'GroupBox_Proyecto
        '
        Me.GroupBox_Proyecto.Controls.Add(Me.CheckBox_Listado)
        Me.GroupBox_Proyecto.Controls.Add(Me.CheckBox_Proyecto)
        Me.GroupBox_Proyecto.ForeColor = System.Drawing.Color.Black
        Me.GroupBox_Proyecto.Location = New System.Drawing.Point(11, 6)
        Me.GroupBox_Proyecto.Name = "GroupBox_Proyecto"
        Me.GroupBox_Proyecto.Size = New System.Drawing.Size(232, 95)
        Me.GroupBox_Proyecto.TabIndex = 10
        Me.GroupBox_Proyecto.TabStop = False
        Me.GroupBox_Proyecto.Text = "Impresión del proyecto"
        '
        'CheckBox_Listado
        '
        Me.CheckBox_Listado.AutoSize = True
        Me.CheckBox_Listado.Location = New System.Drawing.Point(12, 68)
        Me.CheckBox_Listado.Name = "CheckBox_Listado"
        Me.CheckBox_Listado.Size = New System.Drawing.Size(135, 17)
        Me.CheckBox_Listado.TabIndex = 1
        Me.CheckBox_Listado.Text = "Listado de material"
        Me.CheckBox_Listado.UseVisualStyleBackColor = True
        '
        'CheckBox_Proyecto
        '
        Me.CheckBox_Proyecto.AutoSize = True
        Me.CheckBox_Proyecto.Location = New System.Drawing.Point(12, 32)
        Me.CheckBox_Proyecto.Name = "CheckBox_Proyecto"
        Me.CheckBox_Proyecto.Size = New System.Drawing.Size(154, 17)
        Me.CheckBox_Proyecto.TabIndex = 0
        Me.CheckBox_Proyecto.Text = "Resumen del proyecto"
        Me.CheckBox_Proyecto.UseVisualStyleBackColor = True
        '
        'Clave_Panel
        '
        Me.Clave_Panel.BackColor = System.Drawing.Color.LightGray
        Me.Clave_Panel.Controls.Add(Me.Label_Codigo)
        Me.Clave_Panel.Controls.Add(Me.Label_Codigo_Titulo)
        Me.Clave_Panel.Controls.Add(Me.Label_Activado)
        Me.Clave_Panel.Controls.Add(Me.PasswordLabel)
        Me.Clave_Panel.Controls.Add(Me.PasswordTextBox)
        Me.Clave_Panel.Controls.Add(Me.ActivarImpresion_Button)
        Me.Clave_Panel.Dock = System.Windows.Forms.DockStyle.Right
        Me.Clave_Panel.Location = New System.Drawing.Point(349, 3)
        Me.Clave_Panel.Name = "Clave_Panel"
        Me.Clave_Panel.Size = New System.Drawing.Size(208, 278)
        Me.Clave_Panel.TabIndex = 9
        '
        'Label_Codigo
        '
        Me.Label_Codigo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Codigo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Codigo.Location = New System.Drawing.Point(84, 177)
        Me.Label_Codigo.Name = "Label_Codigo"
        Me.Label_Codigo.Size = New System.Drawing.Size(119, 23)
        Me.Label_Codigo.TabIndex = 11
        Me.Label_Codigo.Text = "6D2S455TE"
        '
        'Label_Codigo_Titulo
        '
        Me.Label_Codigo_Titulo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Codigo_Titulo.AutoSize = True
        Me.Label_Codigo_Titulo.Location = New System.Drawing.Point(5, 177)
        Me.Label_Codigo_Titulo.Name = "Label_Codigo_Titulo"
        Me.Label_Codigo_Titulo.Size = New System.Drawing.Size(52, 13)
        Me.Label_Codigo_Titulo.TabIndex = 10
        Me.Label_Codigo_Titulo.Text = "Código:"
        '
        'Label_Activado
        '
        Me.Label_Activado.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label_Activado.Location = New System.Drawing.Point(0, 0)
        Me.Label_Activado.Name = "Label_Activado"
        Me.Label_Activado.Size = New System.Drawing.Size(208, 146)
        Me.Label_Activado.TabIndex = 9
        Me.Label_Activado.Text = "La impresión está desactivada, pongase en contacto con el departamento comercial " & _
            "de Ventilaciones Ejemplo (+00.00.000.00.00)  indicando el código a continuación para obtener l" & _
            "a clave"
        '
        'PasswordLabel
        '
        Me.PasswordLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PasswordLabel.Location = New System.Drawing.Point(5, 203)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(73, 23)
        Me.PasswordLabel.TabIndex = 7
        Me.PasswordLabel.Text = "Password"
        Me.PasswordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PasswordTextBox
        '
        Me.PasswordTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PasswordTextBox.Location = New System.Drawing.Point(84, 203)
        Me.PasswordTextBox.Name = "PasswordTextBox"
        Me.PasswordTextBox.Size = New System.Drawing.Size(119, 21)
        Me.PasswordTextBox.TabIndex = 8
        '
        'ActivarImpresion_Button
        '
        Me.ActivarImpresion_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ActivarImpresion_Button.Location = New System.Drawing.Point(5, 235)
        Me.ActivarImpresion_Button.Name = "ActivarImpresion_Button"
        Me.ActivarImpresion_Button.Size = New System.Drawing.Size(198, 31)
        Me.ActivarImpresion_Button.TabIndex = 4
        Me.ActivarImpresion_Button.Text = "Activar impresión"
        Me.ActivarImpresion_Button.UseVisualStyleBackColor = True
        '
        'TipoInforme_GroupBox
        '
        Me.TipoInforme_GroupBox.Controls.Add(Me.InformeAmpliado_RadioButton)
        Me.TipoInforme_GroupBox.Controls.Add(Me.InformeNormal_RadioButon)
        Me.TipoInforme_GroupBox.ForeColor = System.Drawing.Color.Black
        Me.TipoInforme_GroupBox.Location = New System.Drawing.Point(11, 105)
        Me.TipoInforme_GroupBox.Name = "TipoInforme_GroupBox"
        Me.TipoInforme_GroupBox.Size = New System.Drawing.Size(232, 96)
        Me.TipoInforme_GroupBox.TabIndex = 6
        Me.TipoInforme_GroupBox.TabStop = False
        Me.TipoInforme_GroupBox.Text = "Tipo de informe"
        '
        'InformeAmpliado_RadioButton
        '
        Me.InformeAmpliado_RadioButton.AutoSize = True
        Me.InformeAmpliado_RadioButton.Location = New System.Drawing.Point(14, 65)
        Me.InformeAmpliado_RadioButton.Name = "InformeAmpliado_RadioButton"
        Me.InformeAmpliado_RadioButton.Size = New System.Drawing.Size(127, 17)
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
        Me.InformeNormal_RadioButon.Size = New System.Drawing.Size(115, 17)
        Me.InformeNormal_RadioButon.TabIndex = 0
        Me.InformeNormal_RadioButon.TabStop = True
        Me.InformeNormal_RadioButon.Text = "Informe normal"
        Me.InformeNormal_RadioButon.UseVisualStyleBackColor = True
        '
        'Idioma_TabPage
        '
        Me.Idioma_TabPage.Controls.Add(Me.Idioma_GroupBox)
        Me.Idioma_TabPage.Location = New System.Drawing.Point(4, 22)
        Me.Idioma_TabPage.Name = "Idioma_TabPage"
        Me.Idioma_TabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.Idioma_TabPage.Size = New System.Drawing.Size(560, 284)
        Me.Idioma_TabPage.TabIndex = 1
        Me.Idioma_TabPage.Text = "Idioma"
        Me.Idioma_TabPage.UseVisualStyleBackColor = True
        '
        'Idioma_GroupBox
        '
        Me.Idioma_GroupBox.Controls.Add(Me.PictureBox4)
        Me.Idioma_GroupBox.Controls.Add(Me.NederlandseRadioButton)
        Me.Idioma_GroupBox.Controls.Add(Me.PictureBox3)
        Me.Idioma_GroupBox.Controls.Add(Me.PictureBox2)
        Me.Idioma_GroupBox.Controls.Add(Me.PictureBox1)
        Me.Idioma_GroupBox.Controls.Add(Me.English_RadioButton)
        Me.Idioma_GroupBox.Controls.Add(Me.Francais_RadioButton)
        Me.Idioma_GroupBox.Controls.Add(Me.Espanol_RadioButton)
        Me.Idioma_GroupBox.Location = New System.Drawing.Point(8, 6)
        Me.Idioma_GroupBox.Name = "Idioma_GroupBox"
        Me.Idioma_GroupBox.Size = New System.Drawing.Size(165, 176)
        Me.Idioma_GroupBox.TabIndex = 0
        Me.Idioma_GroupBox.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.bandera_3
        Me.PictureBox4.Location = New System.Drawing.Point(122, 131)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(24, 19)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 7
        Me.PictureBox4.TabStop = False
        '
        'NederlandseRadioButton
        '
        Me.NederlandseRadioButton.AutoSize = True
        Me.NederlandseRadioButton.Location = New System.Drawing.Point(16, 131)
        Me.NederlandseRadioButton.Name = "NederlandseRadioButton"
        Me.NederlandseRadioButton.Size = New System.Drawing.Size(96, 17)
        Me.NederlandseRadioButton.TabIndex = 6
        Me.NederlandseRadioButton.TabStop = True
        Me.NederlandseRadioButton.Text = "Nederlandse"
        Me.NederlandseRadioButton.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.bandera_2
        Me.PictureBox3.Location = New System.Drawing.Point(122, 96)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(24, 19)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 5
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.bandera_1
        Me.PictureBox2.Location = New System.Drawing.Point(121, 60)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 19)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 4
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.bandera_0
        Me.PictureBox1.Location = New System.Drawing.Point(122, 23)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 19)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'English_RadioButton
        '
        Me.English_RadioButton.AutoSize = True
        Me.English_RadioButton.Location = New System.Drawing.Point(16, 96)
        Me.English_RadioButton.Name = "English_RadioButton"
        Me.English_RadioButton.Size = New System.Drawing.Size(65, 17)
        Me.English_RadioButton.TabIndex = 2
        Me.English_RadioButton.TabStop = True
        Me.English_RadioButton.Text = "English"
        Me.English_RadioButton.UseVisualStyleBackColor = True
        '
        'Francais_RadioButton
        '
        Me.Francais_RadioButton.AutoSize = True
        Me.Francais_RadioButton.Location = New System.Drawing.Point(16, 60)
        Me.Francais_RadioButton.Name = "Francais_RadioButton"
        Me.Francais_RadioButton.Size = New System.Drawing.Size(72, 17)
        Me.Francais_RadioButton.TabIndex = 1
        Me.Francais_RadioButton.TabStop = True
        Me.Francais_RadioButton.Text = "Français"
        Me.Francais_RadioButton.UseVisualStyleBackColor = True
        '
        'Espanol_RadioButton
        '
        Me.Espanol_RadioButton.AutoSize = True
        Me.Espanol_RadioButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Espanol_RadioButton.Location = New System.Drawing.Point(16, 24)
        Me.Espanol_RadioButton.Name = "Espanol_RadioButton"
        Me.Espanol_RadioButton.Size = New System.Drawing.Size(69, 17)
        Me.Espanol_RadioButton.TabIndex = 0
        Me.Espanol_RadioButton.TabStop = True
        Me.Espanol_RadioButton.Text = "Español"
        Me.Espanol_RadioButton.UseVisualStyleBackColor = True
        '
        'Unidades_TabPage
        '
        Me.Unidades_TabPage.Controls.Add(Me.PreciosSIG_GroupBox)
        Me.Unidades_TabPage.Controls.Add(Me.GroupBox_Velocidad)
        Me.Unidades_TabPage.Controls.Add(Me.Nivel_presion_GroupBox)
        Me.Unidades_TabPage.Controls.Add(Me.Unidad_GroupBox)
        Me.Unidades_TabPage.Location = New System.Drawing.Point(4, 22)
        Me.Unidades_TabPage.Name = "Unidades_TabPage"
        Me.Unidades_TabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.Unidades_TabPage.Size = New System.Drawing.Size(560, 284)
        Me.Unidades_TabPage.TabIndex = 2
        Me.Unidades_TabPage.Text = "Unidades"
        Me.Unidades_TabPage.UseVisualStyleBackColor = True
        '
        'PreciosSIG_GroupBox
        '
        Me.PreciosSIG_GroupBox.Controls.Add(Me.ComentariosFicom_CheckBox)
        Me.PreciosSIG_GroupBox.Controls.Add(Me.VerPrecios_CheckBox)
        Me.PreciosSIG_GroupBox.Location = New System.Drawing.Point(8, 105)
        Me.PreciosSIG_GroupBox.Name = "PreciosSIG_GroupBox"
        Me.PreciosSIG_GroupBox.Size = New System.Drawing.Size(519, 95)
        Me.PreciosSIG_GroupBox.TabIndex = 8
        Me.PreciosSIG_GroupBox.TabStop = False
        Me.PreciosSIG_GroupBox.Text = "Options prix/chiffrages"
        '
        'ComentariosFicom_CheckBox
        '
        Me.ComentariosFicom_CheckBox.AutoSize = True
        Me.ComentariosFicom_CheckBox.Location = New System.Drawing.Point(15, 61)
        Me.ComentariosFicom_CheckBox.Name = "ComentariosFicom_CheckBox"
        Me.ComentariosFicom_CheckBox.Size = New System.Drawing.Size(452, 17)
        Me.ComentariosFicom_CheckBox.TabIndex = 8
        Me.ComentariosFicom_CheckBox.Text = "Indiquer en commentaire le nom du local lors de l'exportation du chiffrage"
        Me.ComentariosFicom_CheckBox.UseVisualStyleBackColor = True
        '
        'VerPrecios_CheckBox
        '
        Me.VerPrecios_CheckBox.AutoSize = True
        Me.VerPrecios_CheckBox.Location = New System.Drawing.Point(15, 30)
        Me.VerPrecios_CheckBox.Name = "VerPrecios_CheckBox"
        Me.VerPrecios_CheckBox.Size = New System.Drawing.Size(186, 17)
        Me.VerPrecios_CheckBox.TabIndex = 7
        Me.VerPrecios_CheckBox.Text = "Voir les prix d'achat Exwork"
        Me.VerPrecios_CheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox_Velocidad
        '
        Me.GroupBox_Velocidad.Controls.Add(Me.RadioButton_Vmax)
        Me.GroupBox_Velocidad.Controls.Add(Me.RadioButton_Vres)
        Me.GroupBox_Velocidad.ForeColor = System.Drawing.Color.Black
        Me.GroupBox_Velocidad.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox_Velocidad.Name = "GroupBox_Velocidad"
        Me.GroupBox_Velocidad.Size = New System.Drawing.Size(161, 93)
        Me.GroupBox_Velocidad.TabIndex = 6
        Me.GroupBox_Velocidad.TabStop = False
        Me.GroupBox_Velocidad.Text = "Velocidad"
        '
        'RadioButton_Vmax
        '
        Me.RadioButton_Vmax.AutoSize = True
        Me.RadioButton_Vmax.Location = New System.Drawing.Point(14, 61)
        Me.RadioButton_Vmax.Name = "RadioButton_Vmax"
        Me.RadioButton_Vmax.Size = New System.Drawing.Size(130, 17)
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
        Me.RadioButton_Vres.Size = New System.Drawing.Size(129, 17)
        Me.RadioButton_Vres.TabIndex = 0
        Me.RadioButton_Vres.TabStop = True
        Me.RadioButton_Vres.Text = "Velocidad residual"
        Me.RadioButton_Vres.UseVisualStyleBackColor = True
        '
        'Nivel_presion_GroupBox
        '
        Me.Nivel_presion_GroupBox.Controls.Add(Me.Potencia_RadioButton)
        Me.Nivel_presion_GroupBox.Controls.Add(Me.Presion_RadioButton)
        Me.Nivel_presion_GroupBox.ForeColor = System.Drawing.Color.Black
        Me.Nivel_presion_GroupBox.Location = New System.Drawing.Point(341, 7)
        Me.Nivel_presion_GroupBox.Name = "Nivel_presion_GroupBox"
        Me.Nivel_presion_GroupBox.Size = New System.Drawing.Size(186, 92)
        Me.Nivel_presion_GroupBox.TabIndex = 5
        Me.Nivel_presion_GroupBox.TabStop = False
        Me.Nivel_presion_GroupBox.Text = "Nivel/Presión sonora"
        '
        'Potencia_RadioButton
        '
        Me.Potencia_RadioButton.AutoSize = True
        Me.Potencia_RadioButton.Location = New System.Drawing.Point(16, 60)
        Me.Potencia_RadioButton.Name = "Potencia_RadioButton"
        Me.Potencia_RadioButton.Size = New System.Drawing.Size(116, 17)
        Me.Potencia_RadioButton.TabIndex = 1
        Me.Potencia_RadioButton.TabStop = True
        Me.Potencia_RadioButton.Text = "Potencia sonora"
        Me.Potencia_RadioButton.UseVisualStyleBackColor = True
        '
        'Presion_RadioButton
        '
        Me.Presion_RadioButton.AutoSize = True
        Me.Presion_RadioButton.Location = New System.Drawing.Point(16, 25)
        Me.Presion_RadioButton.Name = "Presion_RadioButton"
        Me.Presion_RadioButton.Size = New System.Drawing.Size(110, 17)
        Me.Presion_RadioButton.TabIndex = 0
        Me.Presion_RadioButton.TabStop = True
        Me.Presion_RadioButton.Text = "Presión sonora"
        Me.Presion_RadioButton.UseVisualStyleBackColor = True
        '
        'Unidad_GroupBox
        '
        Me.Unidad_GroupBox.Controls.Add(Me.NR_RadioButton)
        Me.Unidad_GroupBox.Controls.Add(Me.dBA_RadioButton)
        Me.Unidad_GroupBox.ForeColor = System.Drawing.Color.Black
        Me.Unidad_GroupBox.Location = New System.Drawing.Point(175, 7)
        Me.Unidad_GroupBox.Name = "Unidad_GroupBox"
        Me.Unidad_GroupBox.Size = New System.Drawing.Size(160, 92)
        Me.Unidad_GroupBox.TabIndex = 4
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
        Me.dBA_RadioButton.Size = New System.Drawing.Size(58, 17)
        Me.dBA_RadioButton.TabIndex = 0
        Me.dBA_RadioButton.TabStop = True
        Me.dBA_RadioButton.Text = "dB(A)"
        Me.dBA_RadioButton.UseVisualStyleBackColor = True
        '
        'Aceptar_Button
        '
        Me.Aceptar_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Aceptar_Button.BackgroundImage = My.Resources.Resources.validar
        Me.Aceptar_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Aceptar_Button.Location = New System.Drawing.Point(537, 8)
        Me.Aceptar_Button.Name = "Aceptar_Button"
        Me.Aceptar_Button.Size = New System.Drawing.Size(27, 23)
        Me.Aceptar_Button.TabIndex = 3
        Me.Aceptar_Button.UseVisualStyleBackColor = True
        '
        'Cancelar_Button
        '
        Me.Cancelar_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancelar_Button.BackgroundImage = My.Resources.Resources.delete
        Me.Cancelar_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Cancelar_Button.Location = New System.Drawing.Point(502, 8)
        Me.Cancelar_Button.Name = "Cancelar_Button"
        Me.Cancelar_Button.Size = New System.Drawing.Size(29, 23)
        Me.Cancelar_Button.TabIndex = 2
        Me.Cancelar_Button.UseVisualStyleBackColor = True
        '
        'Panel_Marca
        '
        Me.Panel_Marca.Controls.Add(Me.Marca_Label)
        Me.Panel_Marca.Controls.Add(Me.Marca_ComboBox)
        Me.Panel_Marca.Location = New System.Drawing.Point(7, 8)
        Me.Panel_Marca.Name = "Panel_Marca"
        Me.Panel_Marca.Size = New System.Drawing.Size(192, 26)
        Me.Panel_Marca.TabIndex = 6
        '
        'Marca_Label
        '
        Me.Marca_Label.AutoSize = True
        Me.Marca_Label.Location = New System.Drawing.Point(5, 6)
        Me.Marca_Label.Name = "Marca_Label"
        Me.Marca_Label.Size = New System.Drawing.Size(41, 13)
        Me.Marca_Label.TabIndex = 6
        Me.Marca_Label.Text = "Marca"
        '
        'Marca_ComboBox
        '
        Me.Marca_ComboBox.FormattingEnabled = True
        Me.Marca_ComboBox.Items.AddRange(New Object() {"Airflow", "Daldera", "CaltaLio"})
        Me.Marca_ComboBox.Location = New System.Drawing.Point(57, 2)
        Me.Marca_ComboBox.Name = "Marca_ComboBox"
        Me.Marca_ComboBox.Size = New System.Drawing.Size(126, 21)
        Me.Marca_ComboBox.TabIndex = 4
        '
        'Parametros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.ClientSize = New System.Drawing.Size(568, 353)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Parametros"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parametros"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl.ResumeLayout(False)
        Me.Impresion_TabPage.ResumeLayout(False)
        Me.GroupBox_Proyecto.ResumeLayout(False)
        Me.GroupBox_Proyecto.PerformLayout()
        Me.Clave_Panel.ResumeLayout(False)
        Me.Clave_Panel.PerformLayout()
        Me.TipoInforme_GroupBox.ResumeLayout(False)
        Me.TipoInforme_GroupBox.PerformLayout()
        Me.Idioma_TabPage.ResumeLayout(False)
        Me.Idioma_GroupBox.ResumeLayout(False)
        Me.Idioma_GroupBox.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Unidades_TabPage.ResumeLayout(False)
        Me.PreciosSIG_GroupBox.ResumeLayout(False)
        Me.PreciosSIG_GroupBox.PerformLayout()
        Me.GroupBox_Velocidad.ResumeLayout(False)
        Me.GroupBox_Velocidad.PerformLayout()
        Me.Nivel_presion_GroupBox.ResumeLayout(False)
        Me.Nivel_presion_GroupBox.PerformLayout()
        Me.Unidad_GroupBox.ResumeLayout(False)
        Me.Unidad_GroupBox.PerformLayout()
        Me.Panel_Marca.ResumeLayout(False)
        Me.Panel_Marca.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Aceptar_Button As System.Windows.Forms.Button
    Friend WithEvents Cancelar_Button As System.Windows.Forms.Button
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents Impresion_TabPage As System.Windows.Forms.TabPage
    Friend WithEvents TipoInforme_GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents InformeAmpliado_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents InformeNormal_RadioButon As System.Windows.Forms.RadioButton
    Friend WithEvents ActivarImpresion_Button As System.Windows.Forms.Button
    Friend WithEvents Idioma_TabPage As System.Windows.Forms.TabPage
    Friend WithEvents Idioma_GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents English_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Francais_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Espanol_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Clave_Panel As System.Windows.Forms.Panel
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Unidades_TabPage As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox_Velocidad As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_Vmax As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Vres As System.Windows.Forms.RadioButton
    Friend WithEvents Nivel_presion_GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Potencia_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Presion_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Unidad_GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents NR_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents dBA_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Label_Activado As System.Windows.Forms.Label
    Friend WithEvents Label_Codigo_Titulo As System.Windows.Forms.Label
    Friend WithEvents Label_Codigo As System.Windows.Forms.Label
    Friend WithEvents Panel_Marca As System.Windows.Forms.Panel
    Friend WithEvents Marca_Label As System.Windows.Forms.Label
    Friend WithEvents Marca_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents NederlandseRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox_Proyecto As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_Listado As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Proyecto As System.Windows.Forms.CheckBox
    Friend WithEvents VerPrecios_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PreciosSIG_GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ComentariosFicom_CheckBox As System.Windows.Forms.CheckBox
End Class
