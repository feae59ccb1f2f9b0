<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dibujo_Ampliado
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
        Me.Agrandado_PictureBox = New System.Windows.Forms.PictureBox()
        Me.Retraso = New System.Windows.Forms.Timer(Me.components)
        CType(Me.Agrandado_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Agrandado_PictureBox
        '
        Me.Agrandado_PictureBox.BackColor = System.Drawing.Color.White
        Me.Agrandado_PictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Agrandado_PictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Agrandado_PictureBox.Location = New System.Drawing.Point(0, 0)
        Me.Agrandado_PictureBox.Name = "Agrandado_PictureBox"
        Me.Agrandado_PictureBox.Size = New System.Drawing.Size(366, 335)
        Me.Agrandado_PictureBox.TabIndex = 182
        Me.Agrandado_PictureBox.TabStop = False
        '
        'Retraso
        '
        '
        'Dibujo_Ampliado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(366, 335)
        Me.Controls.Add(Me.Agrandado_PictureBox)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimizeBox = False
        Me.Name = "Dibujo_Ampliado"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.Agrandado_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Agrandado_PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents Retraso As System.Windows.Forms.Timer
End Class
