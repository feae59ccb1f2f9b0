' Stand-in for Microsoft.VisualBasic.PowerPacks (ShapeContainer, Shape, LineShape), which is not
' to be had here. Only the members the forms call. The container is a control whose region is
' made of its visible lines, so it paints the separator lines and covers nothing else.
Namespace Global.Microsoft.VisualBasic.PowerPacks

    Public Class ShapeContainer
        Inherits Control

        Private ReadOnly _Shapes As New ShapeCollection(Me)

        Public ReadOnly Property Shapes As ShapeCollection
            Get
                Return _Shapes
            End Get
        End Property

        Friend Sub Actualizar()
            Dim Zona As New Region(Rectangle.Empty)
            For Each Linea As LineShape In _Shapes
                If Linea.Visible Then
                    Dim Caja As Rectangle = Rectangle.FromLTRB(Math.Min(Linea.X1, Linea.X2), Math.Min(Linea.Y1, Linea.Y2), Math.Max(Linea.X1, Linea.X2), Math.Max(Linea.Y1, Linea.Y2))
                    Caja.Inflate(Linea.BorderWidth, Linea.BorderWidth)
                    Zona.Union(Caja)
                End If
            Next
            Me.Region = Zona
            Me.Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each Linea As LineShape In _Shapes
                If Linea.Visible Then
                    Using Lapiz As New Pen(Linea.BorderColor, Linea.BorderWidth)
                        e.Graphics.DrawLine(Lapiz, Linea.X1, Linea.Y1, Linea.X2, Linea.Y2)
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
