' Stand-in for the control arrays of Microsoft.VisualBasic.Compatibility.VB6 (the VB6 compatibility
' library, which is not on Linux): written from the designers and forms that use them. An array
' keeps its elements by index, gives an element's index back (GetIndex(sender) in the shared
' handlers), raises the element events the forms handle with the element as sender, and Load(i)
' makes a new element like the lowest one, on the same parent and hidden, as in VB6.

Namespace Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>
    ''' Keeps each element under a Short index in a sorted list and maps the element back to its
    ''' index in a dictionary, so LBound and UBound read the first and last keys, and GetIndex is
    ''' one lookup. SetIndex hooks an element's events only the first time it is added; moving it to
    ''' a new index later drops the old key but does not hook the events again. Each typed subclass
    ''' names its element type, which SetIndex checks, and forwards that control's events with the
    ''' element as the sender. The shared handlers on the forms can therefore pass the sender to
    ''' GetIndex. Load builds new elements through SetIndex, so they are hooked up the same way.
    ''' </summary>
    Public MustInherit Class BaseControlArray
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly m_Items As New SortedList(Of Short, Object)
        Private ReadOnly m_Indexes As New Dictionary(Of Object, Short)

        Protected Sub New()
        End Sub

        Protected Sub New(ByVal Container As IContainer)
            If Container IsNot Nothing Then Container.Add(Me)
        End Sub

        ''' <summary>The element type this array holds.</summary>
        Protected MustOverride ReadOnly Property ElementType() As Type

        ''' <summary>Subscribes the array's events to the element's events.</summary>
        Protected MustOverride Sub HookUpControlEvents(ByVal o As Object)

        Public Sub SetIndex(ByVal o As Object, ByVal Index As Short)
            If o Is Nothing OrElse Not ElementType.IsInstanceOfType(o) Then
                Throw New ArgumentException("A " & Me.GetType().Name & " holds only " & ElementType.Name & " elements.")
            End If
            If m_Indexes.ContainsKey(o) Then
                m_Items.Remove(m_Indexes(o))
            Else
                HookUpControlEvents(o)
            End If
            m_Items(Index) = o
            m_Indexes(o) = Index
        End Sub

        ''' <summary>Index of the element, -1 for an object that is not in the array.</summary>
        Public Function GetIndex(ByVal o As Object) As Short
            If o IsNot Nothing AndAlso m_Indexes.ContainsKey(o) Then Return m_Indexes(o)
            Return -1
        End Function

        Public Function Count() As Short
            Return CShort(m_Items.Count)
        End Function

        Public Function LBound() As Short
            If m_Items.Count = 0 Then Return 0
            Return m_Items.Keys(0)
        End Function

        Public Function UBound() As Short
            If m_Items.Count = 0 Then Return -1
            Return m_Items.Keys(m_Items.Count - 1)
        End Function

        Protected Function BaseGetItem(ByVal Index As Short) As Object
            If Not m_Items.ContainsKey(Index) Then
                Throw New IndexOutOfRangeException("Control array element " & Index & " doesn't exist.")
            End If
            Return m_Items(Index)
        End Function

        ''' <summary>
        ''' Makes element Index: a new control of the lowest element's type, with that element's
        ''' designer-set properties (position and size too), on the same parent, hidden and last in
        ''' the tab order.
        ''' </summary>
        Public Sub Load(ByVal Index As Short)
            ' This stub has no Unload, so an element made here stays in the array and on its
            ' parent. The library's BaseControlArray also offers Unload(Index) to remove an
            ' element.
            If m_Items.ContainsKey(Index) Then Throw New InvalidOperationException("Control array element " & Index & " is already loaded.")
            If m_Items.Count = 0 Then Throw New InvalidOperationException("The control array has no element to copy.")
            Dim template As Control = TryCast(m_Items.Values(0), Control)
            If template Is Nothing Then Throw New NotSupportedException("Only arrays of controls load new elements.")
            Dim ctl As Control = CType(Activator.CreateInstance(template.GetType()), Control)
            For Each pd As PropertyDescriptor In TypeDescriptor.GetProperties(template)
                If pd.IsReadOnly OrElse pd.SerializationVisibility <> DesignerSerializationVisibility.Visible Then Continue For
                Select Case pd.Name
                    Case "Name", "Visible", "TabIndex", "Parent"
                        Continue For
                End Select
                Try
                    If Not pd.ShouldSerializeValue(template) Then Continue For
                    Dim v As Object = pd.GetValue(template)
                    ' A picture is copied, so drawing on the new element leaves the first one as it is.
                    If TypeOf v Is Image Then v = CType(v, Image).Clone()
                    pd.SetValue(ctl, v)
                Catch ex As Exception
                    ' A property the platform does not let us copy keeps its default.
                End Try
            Next
            ctl.Visible = False
            SetIndex(ctl, Index)
            If template.Parent IsNot Nothing Then
                ctl.TabIndex = template.Parent.Controls.Count
                template.Parent.Controls.Add(ctl)
                ctl.BringToFront()
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class LabelArray
        Inherits BaseControlArray
        ''' <summary>
        ''' Only Click is forwarded in this stub. The library's LabelArray also raises the label's
        ''' other events, such as DoubleClick and MouseDown, for each element.
        ''' </summary>
        Public Event Click As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As Label
            Get
                Return CType(BaseGetItem(Index), Label)
            End Get
        End Property

        Protected Overrides ReadOnly Property ElementType() As Type
            Get
                Return GetType(Label)
            End Get
        End Property

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            AddHandler CType(o, Label).Click, AddressOf OnClick
        End Sub

        Private Sub OnClick(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Click(sender, e)
        End Sub
    End Class

    Public Class TextBoxArray
        Inherits BaseControlArray
        Public Event TextChanged As EventHandler
        Public Event Enter As EventHandler
        Public Event Leave As EventHandler
        Public Event KeyPress As KeyPressEventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As TextBox
            Get
                Return CType(BaseGetItem(Index), TextBox)
            End Get
        End Property

        Protected Overrides ReadOnly Property ElementType() As Type
            Get
                Return GetType(TextBox)
            End Get
        End Property

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            Dim c As TextBox = CType(o, TextBox)
            AddHandler c.TextChanged, AddressOf OnTextChanged
            AddHandler c.Enter, AddressOf OnEnter
            AddHandler c.Leave, AddressOf OnLeave
            AddHandler c.KeyPress, AddressOf OnKeyPress
        End Sub

        Private Sub OnTextChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent TextChanged(sender, e)
        End Sub

        Private Sub OnEnter(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Enter(sender, e)
        End Sub

        Private Sub OnLeave(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Leave(sender, e)
        End Sub

        Private Sub OnKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            RaiseEvent KeyPress(sender, e)
        End Sub
    End Class

    Public Class ComboBoxArray
        Inherits BaseControlArray
        Public Event SelectedIndexChanged As EventHandler
        Public Event TextChanged As EventHandler
        Public Event Enter As EventHandler
        Public Event Leave As EventHandler
        Public Event KeyPress As KeyPressEventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As ComboBox
            Get
                Return CType(BaseGetItem(Index), ComboBox)
            End Get
        End Property

        Protected Overrides ReadOnly Property ElementType() As Type
            Get
                Return GetType(ComboBox)
            End Get
        End Property

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            Dim c As ComboBox = CType(o, ComboBox)
            AddHandler c.SelectedIndexChanged, AddressOf OnSelectedIndexChanged
            AddHandler c.TextChanged, AddressOf OnTextChanged
            AddHandler c.Enter, AddressOf OnEnter
            AddHandler c.Leave, AddressOf OnLeave
            AddHandler c.KeyPress, AddressOf OnKeyPress
        End Sub

        Private Sub OnSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent SelectedIndexChanged(sender, e)
        End Sub

        Private Sub OnTextChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent TextChanged(sender, e)
        End Sub

        Private Sub OnEnter(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Enter(sender, e)
        End Sub

        Private Sub OnLeave(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Leave(sender, e)
        End Sub

        Private Sub OnKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            RaiseEvent KeyPress(sender, e)
        End Sub
    End Class

    Public Class CheckBoxArray
        Inherits BaseControlArray
        Public Event CheckStateChanged As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As CheckBox
            Get
                Return CType(BaseGetItem(Index), CheckBox)
            End Get
        End Property

        Protected Overrides ReadOnly Property ElementType() As Type
            Get
                Return GetType(CheckBox)
            End Get
        End Property

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            AddHandler CType(o, CheckBox).CheckStateChanged, AddressOf OnCheckStateChanged
        End Sub

        Private Sub OnCheckStateChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent CheckStateChanged(sender, e)
        End Sub
    End Class

    Public Class RadioButtonArray
        Inherits BaseControlArray
        Public Event CheckedChanged As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As RadioButton
            Get
                Return CType(BaseGetItem(Index), RadioButton)
            End Get
        End Property

        Protected Overrides ReadOnly Property ElementType() As Type
            Get
                Return GetType(RadioButton)
            End Get
        End Property

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            AddHandler CType(o, RadioButton).CheckedChanged, AddressOf OnCheckedChanged
        End Sub

        Private Sub OnCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent CheckedChanged(sender, e)
        End Sub
    End Class

    Public Class PictureBoxArray
        Inherits BaseControlArray
        Public Event Click As EventHandler
        Public Event DoubleClick As EventHandler
        Public Event MouseDown As MouseEventHandler
        Public Event MouseMove As MouseEventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As PictureBox
            Get
                Return CType(BaseGetItem(Index), PictureBox)
            End Get
        End Property

        Protected Overrides ReadOnly Property ElementType() As Type
            Get
                Return GetType(PictureBox)
            End Get
        End Property

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            Dim c As PictureBox = CType(o, PictureBox)
            AddHandler c.Click, AddressOf OnClick
            AddHandler c.DoubleClick, AddressOf OnDoubleClick
            AddHandler c.MouseDown, AddressOf OnMouseDown
            AddHandler c.MouseMove, AddressOf OnMouseMove
        End Sub

        Private Sub OnClick(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Click(sender, e)
        End Sub

        Private Sub OnDoubleClick(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent DoubleClick(sender, e)
        End Sub

        Private Sub OnMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
            RaiseEvent MouseDown(sender, e)
        End Sub

        Private Sub OnMouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
            RaiseEvent MouseMove(sender, e)
        End Sub
    End Class

    Public Class GroupBoxArray
        Inherits BaseControlArray

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As GroupBox
            Get
                Return CType(BaseGetItem(Index), GroupBox)
            End Get
        End Property

        Protected Overrides ReadOnly Property ElementType() As Type
            Get
                Return GetType(GroupBox)
            End Get
        End Property

        ''' <summary>
        ''' This stub hooks no events, so this array raises none. The library's GroupBoxArray
        ''' forwards the group boxes' events, such as Enter and Leave.
        ''' </summary>
        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
        End Sub
    End Class

    Public Class ButtonArray
        Inherits BaseControlArray
        Public Event Click As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As Button
            Get
                Return CType(BaseGetItem(Index), Button)
            End Get
        End Property

        Protected Overrides ReadOnly Property ElementType() As Type
            Get
                Return GetType(Button)
            End Get
        End Property

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            AddHandler CType(o, Button).Click, AddressOf OnClick
        End Sub

        Private Sub OnClick(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Click(sender, e)
        End Sub
    End Class

    Public Class ListViewArray
        Inherits BaseControlArray
        Public Event Click As EventHandler
        Public Event DoubleClick As EventHandler
        Public Event MouseDown As MouseEventHandler
        Public Event MouseMove As MouseEventHandler
        Public Event ColumnClick As ColumnClickEventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As ListView
            Get
                Return CType(BaseGetItem(Index), ListView)
            End Get
        End Property

        Protected Overrides ReadOnly Property ElementType() As Type
            Get
                Return GetType(ListView)
            End Get
        End Property

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            Dim c As ListView = CType(o, ListView)
            AddHandler c.Click, AddressOf OnClick
            AddHandler c.DoubleClick, AddressOf OnDoubleClick
            AddHandler c.MouseDown, AddressOf OnMouseDown
            AddHandler c.MouseMove, AddressOf OnMouseMove
            AddHandler c.ColumnClick, AddressOf OnColumnClick
        End Sub

        Private Sub OnClick(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Click(sender, e)
        End Sub

        Private Sub OnDoubleClick(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent DoubleClick(sender, e)
        End Sub

        Private Sub OnMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
            RaiseEvent MouseDown(sender, e)
        End Sub

        Private Sub OnMouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
            RaiseEvent MouseMove(sender, e)
        End Sub

        Private Sub OnColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs)
            RaiseEvent ColumnClick(sender, e)
        End Sub
    End Class

    Public Class TabControlArray
        Inherits BaseControlArray
        Public Event SelectedIndexChanged As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As TabControl
            Get
                Return CType(BaseGetItem(Index), TabControl)
            End Get
        End Property

        Protected Overrides ReadOnly Property ElementType() As Type
            Get
                Return GetType(TabControl)
            End Get
        End Property

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            AddHandler CType(o, TabControl).SelectedIndexChanged, AddressOf OnSelectedIndexChanged
        End Sub

        Private Sub OnSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent SelectedIndexChanged(sender, e)
        End Sub
    End Class

    ''' <summary>Menu items are not controls: Load is not for this array (no caller loads one).</summary>
    Public Class ToolStripMenuItemArray
        Inherits BaseControlArray
        Public Event Click As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As ToolStripMenuItem
            Get
                Return CType(BaseGetItem(Index), ToolStripMenuItem)
            End Get
        End Property

        Protected Overrides ReadOnly Property ElementType() As Type
            Get
                Return GetType(ToolStripMenuItem)
            End Get
        End Property

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            AddHandler CType(o, ToolStripMenuItem).Click, AddressOf OnClick
        End Sub

        Private Sub OnClick(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Click(sender, e)
        End Sub
    End Class

End Namespace
