' Stand-in for the common-controls ActiveX interop (AxMSComctlLib: ImageCombo and ImageList;
' MSComctlLib.ComboItem), which is not on Linux and has no COM here: written from the forms that
' use them. The controls do their work in Windows Forms. Their saved state (OcxState) is not read:
' a form's .resx entry for it may be missing (Nothing); an image list then starts with no pictures.

Namespace MSComctlLib

    ''' <summary>An item of an image combo: its text, key and the key of its picture in the image list.</summary>
    Public Class ComboItem
        Friend Owner As AxMSComctlLib.AxImageCombo

        Public Property Key() As String = ""
        Public Property Text() As String = ""
        Public Property Image() As Object

        ''' <summary>Position in the combo, from 1.</summary>
        Public ReadOnly Property Index() As Short
            Get
                Return CShort(Owner.Items.IndexOf(Me) + 1)
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Public Class ComboItems
        Private ReadOnly m_Owner As AxMSComctlLib.AxImageCombo

        Friend Sub New(ByVal Owner As AxMSComctlLib.AxImageCombo)
            m_Owner = Owner
        End Sub

        ''' <summary>Adds an item at position Index (from 1; at the end when omitted).</summary>
        Public Function Add(Optional ByVal Index As Object = Nothing, Optional ByVal Key As Object = Nothing, Optional ByVal Text As Object = Nothing, Optional ByVal Image As Object = Nothing) As ComboItem
            Dim k As String = If(Key Is Nothing, "", CStr(Key))
            If k <> "" AndAlso Find(k) IsNot Nothing Then Throw New ArgumentException("Key is not unique in collection: " & k)
            Dim item As New ComboItem With {.Owner = m_Owner, .Key = k, .Text = If(Text Is Nothing, "", CStr(Text)), .Image = Image}
            If Index Is Nothing Then
                m_Owner.Items.Add(item)
            Else
                Dim i As Integer = CInt(Index)
                If i < 1 OrElse i > m_Owner.Items.Count + 1 Then Throw New ArgumentOutOfRangeException("Index")
                m_Owner.Items.Insert(i - 1, item)
            End If
            Return item
        End Function

        Public ReadOnly Property Count() As Integer
            Get
                Return m_Owner.Items.Count
            End Get
        End Property

        ''' <summary>An item by key (a string) or by position from 1.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As ComboItem
            Get
                If TypeOf Index Is String Then
                    Dim found As ComboItem = Find(CStr(Index))
                    If found Is Nothing Then Throw New ArgumentException("Element not found: " & CStr(Index))
                    Return found
                End If
                Dim i As Integer = CInt(Index)
                If i < 1 OrElse i > m_Owner.Items.Count Then Throw New ArgumentOutOfRangeException("Index")
                Return CType(m_Owner.Items(i - 1), ComboItem)
            End Get
        End Property

        Private Function Find(ByVal Key As String) As ComboItem
            For Each c As ComboItem In m_Owner.Items
                If c.Key = Key Then Return c
            Next
            Return Nothing
        End Function
    End Class

End Namespace

Namespace AxMSComctlLib

    ''' <summary>
    ''' An image list control: holds pictures by key for image combos (GetOcx gives the list). It
    ''' is not shown on the form.
    ''' </summary>
    Public Class AxImageList
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly m_List As New ImageList()

        Public Sub New()
            Visible = False
        End Sub

        Public Property OcxState() As AxHost.State

        Public Function GetOcx() As Object
            Return m_List
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A drop-down list whose items show a picture from ImageList beside their text.</summary>
    Public Class AxImageCombo
        Inherits ComboBox
        Implements ISupportInitialize

        Private ReadOnly m_ComboItems As MSComctlLib.ComboItems
        Private m_ImageList As Object

        Public Sub New()
            m_ComboItems = New MSComctlLib.ComboItems(Me)
            DropDownStyle = ComboBoxStyle.DropDownList
            DrawMode = DrawMode.OwnerDrawFixed
        End Sub

        Public Property OcxState() As AxHost.State

        Public ReadOnly Property ComboItems() As MSComctlLib.ComboItems
            Get
                Return m_ComboItems
            End Get
        End Property

        ''' <summary>The list of a form's image list control (its GetOcx).</summary>
        Public Property ImageList() As Object
            Get
                Return m_ImageList
            End Get
            Set(ByVal value As Object)
                m_ImageList = value
                Dim list As ImageList = TryCast(value, ImageList)
                If list IsNot Nothing Then ItemHeight = Math.Max(Font.Height, list.ImageSize.Height)
                Invalidate()
            End Set
        End Property

        ''' <summary>The item shown, Nothing when none is.</summary>
        Public Shadows Property SelectedItem() As MSComctlLib.ComboItem
            Get
                Return TryCast(MyBase.SelectedItem, MSComctlLib.ComboItem)
            End Get
            Set(ByVal value As MSComctlLib.ComboItem)
                SelectedIndex = If(value Is Nothing, -1, Items.IndexOf(value))
            End Set
        End Property

        Private Function Picture(ByVal item As MSComctlLib.ComboItem) As Image
            Dim list As ImageList = TryCast(m_ImageList, ImageList)
            If list Is Nothing OrElse item.Image Is Nothing Then Return Nothing
            If TypeOf item.Image Is String Then
                If list.Images.ContainsKey(CStr(item.Image)) Then Return list.Images(CStr(item.Image))
                Return Nothing
            End If
            Dim i As Integer = CInt(item.Image) - 1
            If i >= 0 AndAlso i < list.Images.Count Then Return list.Images(i)
            Return Nothing
        End Function

        Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 AndAlso e.Index < Items.Count Then
                Dim item As MSComctlLib.ComboItem = CType(Items(e.Index), MSComctlLib.ComboItem)
                Dim x As Integer = e.Bounds.Left
                Dim pic As Image = Picture(item)
                If pic IsNot Nothing Then
                    e.Graphics.DrawImage(pic, x, e.Bounds.Top + (e.Bounds.Height - pic.Height) \ 2, pic.Width, pic.Height)
                    x += pic.Width + 2
                End If
                TextRenderer.DrawText(e.Graphics, item.Text, e.Font, New Rectangle(x, e.Bounds.Top, e.Bounds.Right - x, e.Bounds.Height), e.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            End If
            e.DrawFocusRectangle()
            MyBase.OnDrawItem(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace MSComDlg

    Public Enum PrinterOrientationConstants
        cdlPortrait = 1
        cdlLandscape = 2
    End Enum

End Namespace
