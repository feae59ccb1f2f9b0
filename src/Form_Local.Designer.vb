<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Local
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.X_Z_RadioButton = New System.Windows.Forms.RadioButton()
        Me.Y_Z_RadioButton = New System.Windows.Forms.RadioButton()
        Me.Ampliar_Seccion = New System.Windows.Forms.Label()
        Me.PB_Vena_Z = New System.Windows.Forms.PictureBox()
        Me.Ampliar_Planta = New System.Windows.Forms.Label()
        Me.YZ_Label = New System.Windows.Forms.Label()
        Me.XZ_Label = New System.Windows.Forms.Label()
        Me.XZ_ComboBox = New System.Windows.Forms.ComboBox()
        Me.YZ_ComboBox = New System.Windows.Forms.ComboBox()
        Me.Iso3 = New System.Windows.Forms.Label()
        Me.Iso1 = New System.Windows.Forms.NumericUpDown()
        Me.Iso2 = New System.Windows.Forms.Label()
        Me.Pb_Vena_Y = New System.Windows.Forms.PictureBox()
        Me.IsoVelocidades_GroupBox = New System.Windows.Forms.GroupBox()
        Me.Escala_Label = New System.Windows.Forms.Label()
        Me.Induccion_RadioButton = New System.Windows.Forms.RadioButton()
        Me.Temperatura_RadioButton = New System.Windows.Forms.RadioButton()
        Me.Velocidad_RadioButton = New System.Windows.Forms.RadioButton()
        Me.Seccion_GroupBox = New System.Windows.Forms.GroupBox()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.PB_Vena_Z, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Iso1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pb_Vena_Y, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.IsoVelocidades_GroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.X_Z_RadioButton)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Y_Z_RadioButton)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Ampliar_Seccion)
        Me.SplitContainer1.Panel1.Controls.Add(Me.PB_Vena_Z)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Ampliar_Planta)
        Me.SplitContainer1.Panel2.Controls.Add(Me.YZ_Label)
        Me.SplitContainer1.Panel2.Controls.Add(Me.XZ_Label)
        Me.SplitContainer1.Panel2.Controls.Add(Me.XZ_ComboBox)
        Me.SplitContainer1.Panel2.Controls.Add(Me.YZ_ComboBox)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Iso3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Iso1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Iso2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Pb_Vena_Y)
        Me.SplitContainer1.Panel2.Controls.Add(Me.IsoVelocidades_GroupBox)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Seccion_GroupBox)
        Me.SplitContainer1.Size = New System.Drawing.Size(312, 592)
        Me.SplitContainer1.SplitterDistance = 296
        Me.SplitContainer1.TabIndex = 234
        '
        'X_Z_RadioButton
        '
        Me.X_Z_RadioButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.X_Z_RadioButton.AutoSize = True
        Me.X_Z_RadioButton.BackColor = System.Drawing.Color.WhiteSmoke
        Me.X_Z_RadioButton.Checked = True
        Me.X_Z_RadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.X_Z_RadioButton.Location = New System.Drawing.Point(269, 254)
        Me.X_Z_RadioButton.Name = "X_Z_RadioButton"
        Me.X_Z_RadioButton.Size = New System.Drawing.Size(41, 17)
        Me.X_Z_RadioButton.TabIndex = 42
        Me.X_Z_RadioButton.TabStop = True
        Me.X_Z_RadioButton.Text = "X-Z"
        Me.X_Z_RadioButton.UseVisualStyleBackColor = False
        '
        'Y_Z_RadioButton
        '
        Me.Y_Z_RadioButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Y_Z_RadioButton.AutoSize = True
        Me.Y_Z_RadioButton.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Y_Z_RadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Y_Z_RadioButton.Location = New System.Drawing.Point(269, 275)
        Me.Y_Z_RadioButton.Name = "Y_Z_RadioButton"
        Me.Y_Z_RadioButton.Size = New System.Drawing.Size(41, 17)
        Me.Y_Z_RadioButton.TabIndex = 44
        Me.Y_Z_RadioButton.Text = "Y-Z"
        Me.Y_Z_RadioButton.UseVisualStyleBackColor = False
        '
        'Ampliar_Seccion
        '
        Me.Ampliar_Seccion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ampliar_Seccion.AutoSize = True
        Me.Ampliar_Seccion.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Ampliar_Seccion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ampliar_Seccion.Location = New System.Drawing.Point(288, 2)
        Me.Ampliar_Seccion.Name = "Ampliar_Seccion"
        Me.Ampliar_Seccion.Size = New System.Drawing.Size(19, 13)
        Me.Ampliar_Seccion.TabIndex = 234
        Me.Ampliar_Seccion.Text = "[+]"
        '
        'PB_Vena_Z
        '
        Me.PB_Vena_Z.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PB_Vena_Z.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PB_Vena_Z.Location = New System.Drawing.Point(0, 0)
        Me.PB_Vena_Z.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PB_Vena_Z.Name = "PB_Vena_Z"
        Me.PB_Vena_Z.Size = New System.Drawing.Size(312, 296)
        Me.PB_Vena_Z.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PB_Vena_Z.TabIndex = 233
        Me.PB_Vena_Z.TabStop = False
        Me.PB_Vena_Z.WaitOnLoad = True
        '
        'Ampliar_Planta
        '
        Me.Ampliar_Planta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ampliar_Planta.AutoSize = True
        Me.Ampliar_Planta.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Ampliar_Planta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ampliar_Planta.Location = New System.Drawing.Point(287, 9)
        Me.Ampliar_Planta.Name = "Ampliar_Planta"
        Me.Ampliar_Planta.Size = New System.Drawing.Size(19, 13)
        Me.Ampliar_Planta.TabIndex = 235
        Me.Ampliar_Planta.Text = "[+]"
        '
        'YZ_Label
        '
        Me.YZ_Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.YZ_Label.AutoSize = True
        Me.YZ_Label.BackColor = System.Drawing.Color.WhiteSmoke
        Me.YZ_Label.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YZ_Label.Location = New System.Drawing.Point(130, 267)
        Me.YZ_Label.Name = "YZ_Label"
        Me.YZ_Label.Size = New System.Drawing.Size(48, 13)
        Me.YZ_Label.TabIndex = 48
        Me.YZ_Label.Text = "Columna"
        '
        'XZ_Label
        '
        Me.XZ_Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XZ_Label.AutoSize = True
        Me.XZ_Label.BackColor = System.Drawing.Color.WhiteSmoke
        Me.XZ_Label.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XZ_Label.Location = New System.Drawing.Point(145, 267)
        Me.XZ_Label.Name = "XZ_Label"
        Me.XZ_Label.Size = New System.Drawing.Size(23, 13)
        Me.XZ_Label.TabIndex = 46
        Me.XZ_Label.Text = "Fila"
        '
        'XZ_ComboBox
        '
        Me.XZ_ComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XZ_ComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XZ_ComboBox.FormattingEnabled = True
        Me.XZ_ComboBox.Location = New System.Drawing.Point(206, 264)
        Me.XZ_ComboBox.Name = "XZ_ComboBox"
        Me.XZ_ComboBox.Size = New System.Drawing.Size(47, 21)
        Me.XZ_ComboBox.TabIndex = 45
        '
        'YZ_ComboBox
        '
        Me.YZ_ComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.YZ_ComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YZ_ComboBox.FormattingEnabled = True
        Me.YZ_ComboBox.Location = New System.Drawing.Point(206, 264)
        Me.YZ_ComboBox.Name = "YZ_ComboBox"
        Me.YZ_ComboBox.Size = New System.Drawing.Size(47, 21)
        Me.YZ_ComboBox.TabIndex = 47
        '
        'Iso3
        '
        Me.Iso3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Iso3.BackColor = System.Drawing.Color.LightSalmon
        Me.Iso3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Iso3.Location = New System.Drawing.Point(265, 237)
        Me.Iso3.Name = "Iso3"
        Me.Iso3.Size = New System.Drawing.Size(41, 16)
        Me.Iso3.TabIndex = 5
        Me.Iso3.Text = "0,75"
        Me.Iso3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Iso1
        '
        Me.Iso1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Iso1.BackColor = System.Drawing.Color.Chocolate
        Me.Iso1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Iso1.DecimalPlaces = 2
        Me.Iso1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Iso1.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Iso1.Location = New System.Drawing.Point(265, 269)
        Me.Iso1.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Iso1.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Iso1.Name = "Iso1"
        Me.Iso1.Size = New System.Drawing.Size(40, 17)
        Me.Iso1.TabIndex = 6
        Me.Iso1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Iso1.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'Iso2
        '
        Me.Iso2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Iso2.BackColor = System.Drawing.Color.Tomato
        Me.Iso2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Iso2.Location = New System.Drawing.Point(265, 253)
        Me.Iso2.Name = "Iso2"
        Me.Iso2.Size = New System.Drawing.Size(41, 16)
        Me.Iso2.TabIndex = 4
        Me.Iso2.Text = "0,5"
        Me.Iso2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pb_Vena_Y
        '
        Me.Pb_Vena_Y.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Pb_Vena_Y.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pb_Vena_Y.Location = New System.Drawing.Point(0, 0)
        Me.Pb_Vena_Y.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Pb_Vena_Y.Name = "Pb_Vena_Y"
        Me.Pb_Vena_Y.Size = New System.Drawing.Size(312, 292)
        Me.Pb_Vena_Y.TabIndex = 234
        Me.Pb_Vena_Y.TabStop = False
        Me.Pb_Vena_Y.WaitOnLoad = True
        '
        'IsoVelocidades_GroupBox
        '
        Me.IsoVelocidades_GroupBox.Controls.Add(Me.Escala_Label)
        Me.IsoVelocidades_GroupBox.Controls.Add(Me.Induccion_RadioButton)
        Me.IsoVelocidades_GroupBox.Controls.Add(Me.Temperatura_RadioButton)
        Me.IsoVelocidades_GroupBox.Controls.Add(Me.Velocidad_RadioButton)
        Me.IsoVelocidades_GroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IsoVelocidades_GroupBox.Location = New System.Drawing.Point(12, 174)
        Me.IsoVelocidades_GroupBox.Name = "IsoVelocidades_GroupBox"
        Me.IsoVelocidades_GroupBox.Size = New System.Drawing.Size(145, 14)
        Me.IsoVelocidades_GroupBox.TabIndex = 233
        Me.IsoVelocidades_GroupBox.TabStop = False
        Me.IsoVelocidades_GroupBox.Text = "Curvas"
        Me.IsoVelocidades_GroupBox.Visible = False
        '
        'Escala_Label
        '
        Me.Escala_Label.AutoSize = True
        Me.Escala_Label.Location = New System.Drawing.Point(53, 17)
        Me.Escala_Label.Name = "Escala_Label"
        Me.Escala_Label.Size = New System.Drawing.Size(65, 13)
        Me.Escala_Label.TabIndex = 47
        Me.Escala_Label.Text = "Escala (m/s)"
        Me.Escala_Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Induccion_RadioButton
        '
        Me.Induccion_RadioButton.AutoSize = True
        Me.Induccion_RadioButton.ForeColor = System.Drawing.Color.Red
        Me.Induccion_RadioButton.Location = New System.Drawing.Point(10, 66)
        Me.Induccion_RadioButton.Name = "Induccion_RadioButton"
        Me.Induccion_RadioButton.Size = New System.Drawing.Size(57, 17)
        Me.Induccion_RadioButton.TabIndex = 9
        Me.Induccion_RadioButton.Text = "Qx/Qo"
        Me.Induccion_RadioButton.UseVisualStyleBackColor = True
        Me.Induccion_RadioButton.Visible = False
        '
        'Temperatura_RadioButton
        '
        Me.Temperatura_RadioButton.AutoSize = True
        Me.Temperatura_RadioButton.Location = New System.Drawing.Point(10, 50)
        Me.Temperatura_RadioButton.Name = "Temperatura_RadioButton"
        Me.Temperatura_RadioButton.Size = New System.Drawing.Size(44, 17)
        Me.Temperatura_RadioButton.TabIndex = 8
        Me.Temperatura_RadioButton.Text = "ΔTx"
        Me.Temperatura_RadioButton.UseVisualStyleBackColor = True
        '
        'Velocidad_RadioButton
        '
        Me.Velocidad_RadioButton.AutoSize = True
        Me.Velocidad_RadioButton.Checked = True
        Me.Velocidad_RadioButton.Location = New System.Drawing.Point(10, 24)
        Me.Velocidad_RadioButton.Name = "Velocidad_RadioButton"
        Me.Velocidad_RadioButton.Size = New System.Drawing.Size(37, 17)
        Me.Velocidad_RadioButton.TabIndex = 7
        Me.Velocidad_RadioButton.TabStop = True
        Me.Velocidad_RadioButton.Text = "Vx"
        Me.Velocidad_RadioButton.UseVisualStyleBackColor = True
        '
        'Seccion_GroupBox
        '
        Me.Seccion_GroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Seccion_GroupBox.Location = New System.Drawing.Point(149, 174)
        Me.Seccion_GroupBox.Name = "Seccion_GroupBox"
        Me.Seccion_GroupBox.Size = New System.Drawing.Size(165, 13)
        Me.Seccion_GroupBox.TabIndex = 232
        Me.Seccion_GroupBox.TabStop = False
        Me.Seccion_GroupBox.Text = "Sección A-A"
        Me.Seccion_GroupBox.Visible = False
        '
        'Form_Local
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(312, 592)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(320, 600)
        Me.Name = "Form_Local"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = ""
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.PB_Vena_Z, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Iso1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pb_Vena_Y, System.ComponentModel.ISupportInitialize).EndInit()
        Me.IsoVelocidades_GroupBox.ResumeLayout(False)
        Me.IsoVelocidades_GroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Ampliar_Seccion As System.Windows.Forms.Label
    Friend WithEvents PB_Vena_Z As System.Windows.Forms.PictureBox
    Friend WithEvents Ampliar_Planta As System.Windows.Forms.Label
    Friend WithEvents Pb_Vena_Y As System.Windows.Forms.PictureBox
    Friend WithEvents IsoVelocidades_GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Induccion_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Temperatura_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Velocidad_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Seccion_GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents YZ_Label As System.Windows.Forms.Label
    Friend WithEvents YZ_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents XZ_Label As System.Windows.Forms.Label
    Friend WithEvents XZ_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Y_Z_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents X_Z_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Iso2 As System.Windows.Forms.Label
    Friend WithEvents Iso3 As System.Windows.Forms.Label
    Friend WithEvents Iso1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Escala_Label As System.Windows.Forms.Label
End Class
