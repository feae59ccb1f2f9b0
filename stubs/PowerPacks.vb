' Stand-in for Microsoft.VisualBasic.PowerPacks (ShapeContainer, Shape, LineShape), which is not
' to be had here. Only the members the forms call. The container paints its visible lines, the
' forms' separator lines, on the background of the control that holds it.
Namespace Global.Microsoft.VisualBasic.PowerPacks

    Public Class ShapeContainer
        Inherits Control

        Private ReadOnly _Shapes As New ShapeCollection(Me)
        Private Padre As Control

        ' The container itself stays hidden, so it covers no control; its lines are painted on
        ' the background of the control that holds it.
        Public Sub New()
            Visible = False
        End Sub

        Public ReadOnly Property Shapes As ShapeCollection
            Get
                Return _Shapes
            End Get
        End Property

        Friend Sub Actualizar()
            If Padre IsNot Nothing Then Padre.Invalidate()
        End Sub

        Protected Overrides Sub OnParentChanged(ByVal e As EventArgs)
            MyBase.OnParentChanged(e)
            If Padre IsNot Nothing Then RemoveHandler Padre.Paint, AddressOf Pintar_Lineas
            Padre = Parent
            If Padre IsNot Nothing Then AddHandler Padre.Paint, AddressOf Pintar_Lineas
        End Sub

        Private Sub Pintar_Lineas(ByVal sender As Object, ByVal e As PaintEventArgs)
            ' Only LineShape is drawn here; the PowerPacks library also has OvalShape and
            ' RectangleShape.
            For Each Linea As LineShape In _Shapes
                If Linea.Visible Then
                    Using Lapiz As New Pen(Linea.BorderColor, Linea.BorderWidth)
                        e.Graphics.DrawLine(Lapiz, Left + Linea.X1, Top + Linea.Y1, Left + Linea.X2, Top + Linea.Y2)
                    End Using
                End If
            Next
        End Sub

    End Class

    Public Class ShapeCollection
        Inherits List(Of Shape)

        Private ReadOnly Contenedor As ShapeContainer

        Friend Sub New(ByVal Contenedor0 As ShapeContainer)
            Contenedor = Contenedor0
        End Sub

        Public Overloads Sub AddRange(ByVal Formas As Shape())
            For Each Forma As Shape In Formas
                Forma.Contenedor = Contenedor
                Add(Forma)
            Next
            Contenedor.Actualizar()
        End Sub

    End Class

    Public MustInherit Class Shape
        Inherits System.ComponentModel.Component

        Friend Contenedor As ShapeContainer
        Private _Visible As Boolean = True

        Public Property Name As String

        Public Property Visible As Boolean
            Get
                Return _Visible
            End Get
            Set(ByVal value As Boolean)
                _Visible = value
                Cambio()
            End Set
        End Property

        Protected Sub Cambio()
            If Contenedor IsNot Nothing Then Contenedor.Actualizar()
        End Sub

    End Class

    Public Class LineShape
        Inherits Shape

        Private _X1, _Y1, _X2, _Y2 As Integer

        Public Property BorderColor As Color = SystemColors.WindowText
        Public Property BorderWidth As Integer = 1

        Public Property X1 As Integer
            Get
                Return _X1
            End Get
            Set(ByVal value As Integer)
                _X1 = value
                Cambio()
            End Set
        End Property

        Public Property Y1 As Integer
            Get
                Return _Y1
            End Get
            Set(ByVal value As Integer)
                _Y1 = value
                Cambio()
            End Set
        End Property

        Public Property X2 As Integer
            Get
                Return _X2
            End Get
            Set(ByVal value As Integer)
                _X2 = value
                Cambio()
            End Set
        End Property

        Public Property Y2 As Integer
            Get
                Return _Y2
            End Get
            Set(ByVal value As Integer)
                _Y2 = value
                Cambio()
            End Set
        End Property

    End Class

End Namespace
