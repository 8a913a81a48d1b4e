' Stand-in for Microsoft.VisualBasic.PowerPacks (the line and shape controls), which is not on
' Linux: written from the designers that use them. A ShapeContainer draws its shapes on the form
' (or frame) that holds it; LineShapeArray is the VB6 line control array of the upgraded designers.

Namespace Microsoft.VisualBasic.PowerPacks

    ''' <summary>
    ''' Shapes in this stub declare no Click or mouse events and take no focus, unlike the
    ''' PowerPacks shapes, which raise Click and the other mouse events. Here a click on a line or
    ''' oval reaches the form or frame beneath it instead.
    ''' </summary>
    Public MustInherit Class Shape
        Inherits Component

        Private m_Visible As Boolean = True
        Private m_BorderColor As Color = SystemColors.WindowText
        Private m_BorderWidth As Integer = 1
        Private m_BorderStyle As DashStyle = DashStyle.Solid

        Public Property Name() As String = ""

        ''' <summary>The container that draws this shape, set when it is added to one.</summary>
        Public Property Parent() As ShapeContainer

        Public Property Visible() As Boolean
            Get
                Return m_Visible
            End Get
            Set(ByVal value As Boolean)
                m_Visible = value
                Changed()
            End Set
        End Property

        Public Property BorderColor() As Color
            Get
                Return m_BorderColor
            End Get
            Set(ByVal value As Color)
                m_BorderColor = value
                Changed()
            End Set
        End Property

        Public Property BorderWidth() As Integer
            Get
                Return m_BorderWidth
            End Get
            Set(ByVal value As Integer)
                m_BorderWidth = Math.Max(1, value)
                Changed()
            End Set
        End Property

        Public Property BorderStyle() As DashStyle
            Get
                Return m_BorderStyle
            End Get
            Set(ByVal value As DashStyle)
                m_BorderStyle = value
                Changed()
            End Set
        End Property

        Protected Function BorderPen() As Pen
            Dim p As New Pen(m_BorderColor, m_BorderWidth)
            p.DashStyle = m_BorderStyle
            Return p
        End Function

        ''' <summary>Redraws the container after a change.</summary>
        Protected Sub Changed()
            If Parent IsNot Nothing Then Parent.ShapesChanged()
        End Sub

        ''' <summary>The shape's outline, in the container's coordinates.</summary>
        Friend MustOverride Function Outline() As GraphicsPath

        Friend Overridable Sub Draw(ByVal g As Graphics)
            Using p As Pen = BorderPen(), path As GraphicsPath = Outline()
                g.DrawPath(p, path)
            End Using
        End Sub
    End Class

    Public Class LineShape
        Inherits Shape

        Private m_X1, m_Y1, m_X2, m_Y2 As Integer

        Public Property X1() As Integer
            Get
                Return m_X1
            End Get
            Set(ByVal value As Integer)
                m_X1 = value
                Changed()
            End Set
        End Property

        Public Property Y1() As Integer
            Get
                Return m_Y1
            End Get
            Set(ByVal value As Integer)
                m_Y1 = value
                Changed()
            End Set
        End Property

        Public Property X2() As Integer
            Get
                Return m_X2
            End Get
            Set(ByVal value As Integer)
                m_X2 = value
                Changed()
            End Set
        End Property

        Public Property Y2() As Integer
            Get
                Return m_Y2
            End Get
            Set(ByVal value As Integer)
                m_Y2 = value
                Changed()
            End Set
        End Property

        Friend Overrides Function Outline() As GraphicsPath
            Dim path As New GraphicsPath
            path.AddLine(m_X1, m_Y1, m_X2, m_Y2)
            Return path
        End Function
    End Class

    ''' <summary>A shape within a rectangle. The forms set no fill or back style, so both stay transparent.</summary>
    Public MustInherit Class SimpleShape
        Inherits Shape

        Private m_Location As Point
        Private m_Size As Size

        Public Property BackColor() As Color = SystemColors.Control
        Public Property FillColor() As Color = Color.Black

        Public Property Location() As Point
            Get
                Return m_Location
            End Get
            Set(ByVal value As Point)
                m_Location = value
                Changed()
            End Set
        End Property

        Public Property Size() As Size
            Get
                Return m_Size
            End Get
            Set(ByVal value As Size)
                m_Size = value
                Changed()
            End Set
        End Property
    End Class

    Public Class OvalShape
        Inherits SimpleShape

        Friend Overrides Function Outline() As GraphicsPath
            Dim path As New GraphicsPath
            path.AddEllipse(New Rectangle(Location, Size))
            Return path
        End Function
    End Class

    Public Class ShapeCollection
        Implements IEnumerable

        Private ReadOnly m_Owner As ShapeContainer
        Private ReadOnly m_List As New List(Of Shape)

        Friend Sub New(ByVal Owner As ShapeContainer)
            m_Owner = Owner
        End Sub

        Public Sub Add(ByVal value As Shape)
            m_List.Add(value)
            value.Parent = m_Owner
            m_Owner.ShapesChanged()
        End Sub

        Public Sub AddRange(ByVal shapes As Shape())
            For Each s As Shape In shapes
                Add(s)
            Next
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Shape
            Get
                Return m_List(index)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return m_List.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_List.GetEnumerator()
        End Function
    End Class

    ''' <summary>
    ''' Holds the shapes and draws them on its parent's surface, under the parent's other controls,
    ''' as VB6 drew its lines and shapes. The container itself stays hidden, so the parent keeps
    ''' every mouse event.
    ''' </summary>
    Public Class ShapeContainer
        Inherits Control

        Private ReadOnly m_Shapes As ShapeCollection
        Private m_Host As Control

        Public Sub New()
            m_Shapes = New ShapeCollection(Me)
            Visible = False
        End Sub

        Public ReadOnly Property Shapes() As ShapeCollection
            Get
                Return m_Shapes
            End Get
        End Property

        Friend Sub ShapesChanged()
            If m_Host IsNot Nothing Then m_Host.Invalidate()
        End Sub

        Protected Overrides Sub OnParentChanged(ByVal e As EventArgs)
            MyBase.OnParentChanged(e)
            If m_Host IsNot Nothing Then RemoveHandler m_Host.Paint, AddressOf HostPaint
            m_Host = Parent
            If m_Host IsNot Nothing Then AddHandler m_Host.Paint, AddressOf HostPaint
            ShapesChanged()
        End Sub

        Protected Overrides Sub OnLocationChanged(ByVal e As EventArgs)
            MyBase.OnLocationChanged(e)
            ShapesChanged()
        End Sub

        Private Sub HostPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
            Dim state As Drawing2D.GraphicsState = e.Graphics.Save()
            e.Graphics.TranslateTransform(Left, Top)
            For Each s As Shape In m_Shapes
                If s.Visible Then s.Draw(e.Graphics)
            Next
            e.Graphics.Restore(state)
        End Sub
    End Class

End Namespace

''' <summary>The VB6 line control array (upgrade wizard): lines by index.</summary>
Public Class LineShapeArray
    Inherits Component
    Implements ISupportInitialize

    Private ReadOnly m_Items As New SortedList(Of Short, Microsoft.VisualBasic.PowerPacks.LineShape)

    Public Sub New()
    End Sub

    Public Sub New(ByVal Container As IContainer)
        If Container IsNot Nothing Then Container.Add(Me)
    End Sub

    Public Sub SetIndex(ByVal o As Microsoft.VisualBasic.PowerPacks.LineShape, ByVal Index As Short)
        Dim old As Short = GetIndex(o)
        If old >= 0 Then m_Items.Remove(old)
        m_Items(Index) = o
    End Sub

    ''' <summary>Index of the line, -1 for a line that is not in the array.</summary>
    Public Function GetIndex(ByVal o As Microsoft.VisualBasic.PowerPacks.LineShape) As Short
        Dim i As Integer = m_Items.IndexOfValue(o)
        If i < 0 Then Return -1
        Return m_Items.Keys(i)
    End Function

    Default Public ReadOnly Property Item(ByVal Index As Short) As Microsoft.VisualBasic.PowerPacks.LineShape
        Get
            If Not m_Items.ContainsKey(Index) Then Throw New IndexOutOfRangeException("Control array element " & Index & " doesn't exist.")
            Return m_Items(Index)
        End Get
    End Property

    Public Function Count() As Short
        Return CShort(m_Items.Count)
    End Function

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class
