' Partial Windows Forms form class: the constructor runs InitializeComponent, which must finish
' before any designer-created control field is used, and Dispose releases the designer component
' container before handing off to the base Form, alongside several form-level flags and
' collections.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Retorno
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"

    Dim Desactivar_Calculo As Boolean = True

    Dim ListaRutas As New List(Of String)
    Dim VideoEnPausa As Boolean = False

    Dim ToolTip_Articulo As New ToolTip

    Dim Ignorar_Cambios_L_H As Boolean = False
    ''' <summary>
    ''' Declared without New, so it stays Nothing until something assigns it.
    ''' </summary>
    Dim Combo As ComboBox

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on an explicit Dispose, and it can be Nothing when
            ' the designer created no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base Form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Filtro_Label As System.Windows.Forms.Label
    Friend WithEvents Filtro_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Plenum_Label As System.Windows.Forms.Label
    Friend WithEvents Plenum_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Compuerta_Label As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel_Acustico As System.Windows.Forms.Panel
End Class
