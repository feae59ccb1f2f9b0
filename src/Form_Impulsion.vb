' Holds the state of a Windows Forms form: drawing pens and brushes, scale values and a font,
' flags and counters, an image list, lists of strings and selections, and the controls declared
' WithEvents. The constructor runs InitializeComponent, which must come before any use of the
' WithEvents control fields, because they hold Nothing until assigned. Disposal releases the
' components container before the base form. The class is partial, so every other part of the same
' class shares these fields.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Impulsion
    Inherits System.Windows.Forms.Form


    'Control Video
    Dim VideoEnPausa As Boolean = False

    ''' <summary>
    ''' Created with the form, so this list and the two lists below are never Nothing and start
    ''' empty.
    ''' </summary>
    Dim ListaFlecha As New ImageList

    Dim ListaRutas As New List(Of String)

    Dim Grupo As ListViewGroupCollection

    Dim ToolTip_Articulo As New ToolTip

    Dim Ignorar_Cambios_L_H As Boolean = False

    Dim Ancho_Paredes As Single

    ''' <summary>
    ''' Pens, brushes, the Graphics object and the font are only declared here, so each stays
    ''' Nothing until assigned.
    ''' </summary>
    Dim Lapiz_Pared As Pen
    Dim Lapiz_Columna As Pen
    Dim Lapiz_Fila As Pen
    Dim Lapiz_Cotas As Pen
    Dim Lapiz_Coordenadas As Pen
    Dim Color_Fondo As Color

    ''' <summary>
    ''' An upper bound of 2 gives three PointF elements, indexes 0 to 2, each starting at (0, 0).
    ''' </summary>
    Dim Punto(2) As PointF

    Dim Punto1 As PointF
    Dim Punto2 As PointF

    Dim FactorEscala As Single
    Dim dibujo_geometria As Graphics
    Dim Escala As Single
    Dim Unidad As Single
    Dim TipoLetra As Font

    Dim Lapiz_Difusor As Pen
    Dim Lapiz_Difusor_Gordo As Pen
    Dim Brocha_Flecha As SolidBrush
    Dim Brocha_Difusor As SolidBrush
    Dim Brocha_Flecha_Parpadeando As SolidBrush
    Dim Brocha_Difusor_Parpadeando As SolidBrush

    Dim MemoTipoDifusion As String = ""

    Dim Control_Tiempo As String

    Dim Contador_Tiempo As Integer

    Dim Tiempo_Reaccion As Integer = 3
    ''' <summary>
    ''' Starts at 6, twice the 3 in Tiempo_Reaccion; both are plain fields, so code can change them
    ''' at run time.
    ''' </summary>
    Dim Tiempo_Velocidad_Doble As Integer = 6

    Dim DesactivarAltura As Boolean = False


    Dim Desactivar_Filas_ComboBox As Boolean = False
    Dim Desactivar_AB_Filas As Boolean = False

    Dim Desactivar_Columnas_ComboBox As Boolean = False
    Dim Desactivar_AB_Columnas As Boolean = False

    Dim Combo_Direcciones_Activo As Boolean = True

    Dim Lista_Seleccionados As New List(Of Estructure_Difusor)

    Dim Posicion_Anterior As Integer
    ''' <summary>
    ''' Eight fixed integer offsets at indexes 0 to 7; any index outside that range throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Dim Correccion_dBA() As Integer = {-26, -16, -9, -3, 0, 1, 1, -1}

    Dim Contador_Espectro As Integer = 0

    Dim Combo As ComboBox

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is Nothing when no container was created, and disposing is False on the
            ' finalizer path, where managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, so the base form is disposed even if the container's Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses follow whatever control is assigned, so assigning a new
    ''' control moves the handlers to it.
    ''' </summary>
    Friend WithEvents Label_ValorLw As System.Windows.Forms.Label
    Friend WithEvents Label_DeltaP As System.Windows.Forms.Label
    Friend WithEvents Label_DeltaPUnidad As System.Windows.Forms.Label
    Friend WithEvents Label_ValordP As System.Windows.Forms.Label
    Friend WithEvents Label_Espectro As System.Windows.Forms.Label
    Friend WithEvents Label_TextoComentario As System.Windows.Forms.Label
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Thumbnails_FlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BIM_ListView As System.Windows.Forms.ListView
    Friend WithEvents Label_BIM As System.Windows.Forms.Label
    Friend WithEvents Label_FichaTecnica As System.Windows.Forms.Label
    Friend WithEvents Filtro_Label As System.Windows.Forms.Label
    Friend WithEvents Filtro_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Plenum_Label As System.Windows.Forms.Label
    Friend WithEvents Plenum_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Compuerta_Label As System.Windows.Forms.Label
    Friend WithEvents Compuerta_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents DefinirProductoOV_Button As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler can touch these controls
    ''' directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label_Carrito As System.Windows.Forms.Label
    Friend WithEvents Articulo_Panel As System.Windows.Forms.Panel
    Friend WithEvents Carrito_Pb As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel_AnguloInstalacion As System.Windows.Forms.Panel

End Class
