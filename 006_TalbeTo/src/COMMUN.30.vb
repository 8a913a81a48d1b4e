Option Strict Off
Option Explicit On

Partial Module COMMUN

#Region "Listes de valeurs dans le fichier INI"
    ' A list key holds its values on one line, separated by spaces ("-1 0 -1"). Booleans are
    ' stored as -1/0 and numbers with a "." decimal point. A stored line shorter than the list
    ' takes the missing values from the default line; a value found in neither gives 0 (False).

    Private Function GCfgLst(ByVal a As String, ByVal key As String, ByVal defaut As String) As Single()
        Dim v(11) As Single, d(11) As Single
        Dim n, nd, i As Short
        DecompLstSng(GCfgStr(a, key, defaut, False), n, v)
        DecompLstSng(defaut, nd, d)
        For i = n + 1 To 11
            If i <= nd Then v(i) = d(i) Else v(i) = 0
        Next
        Return v
    End Function

    Public Sub GCfgLstBln(ByVal a As String, ByVal key As String, ByVal defaut As String, ByRef v1 As Boolean, Optional ByRef v2 As Boolean = False, Optional ByRef v3 As Boolean = False, Optional ByRef v4 As Boolean = False, Optional ByRef v5 As Boolean = False, Optional ByRef v6 As Boolean = False, Optional ByRef v7 As Boolean = False, Optional ByRef v8 As Boolean = False, Optional ByRef v9 As Boolean = False)
        v2lstBLN(GCfgLst(a, key, defaut), v1, v2, v3, v4, v5, v6, v7, v8, v9)
    End Sub

    Public Sub GCfgLstInt(ByVal a As String, ByVal key As String, ByVal defaut As String, ByRef v1 As Short, Optional ByRef v2 As Short = 0, Optional ByRef v3 As Short = 0, Optional ByRef v4 As Short = 0, Optional ByRef v5 As Short = 0, Optional ByRef v6 As Short = 0, Optional ByRef v7 As Short = 0, Optional ByRef v8 As Short = 0, Optional ByRef v9 As Short = 0, Optional ByRef v10 As Short = 0)
        Dim v() As Single = GCfgLst(a, key, defaut)
        v1 = v(1) : v2 = v(2) : v3 = v(3) : v4 = v(4) : v5 = v(5)
        v6 = v(6) : v7 = v(7) : v8 = v(8) : v9 = v(9) : v10 = v(10)
    End Sub

    Public Sub GCfgLstSng(ByVal a As String, ByVal key As String, ByVal defaut As String, ByRef v1 As Single, Optional ByRef v2 As Single = 0, Optional ByRef v3 As Single = 0, Optional ByRef v4 As Single = 0, Optional ByRef v5 As Single = 0, Optional ByRef v6 As Single = 0, Optional ByRef v7 As Single = 0, Optional ByRef v8 As Single = 0, Optional ByRef v9 As Single = 0)
        v2lst(GCfgLst(a, key, defaut), v1, v2, v3, v4, v5, v6, v7, v8, v9)
    End Sub

    Public Sub WCfgLstBln(ByVal a As String, ByVal key As String, ByVal v1 As Boolean, Optional ByVal v2 As Boolean = False, Optional ByVal v3 As Boolean = False, Optional ByVal v4 As Boolean = False, Optional ByVal v5 As Boolean = False, Optional ByVal v6 As Boolean = False, Optional ByVal v7 As Boolean = False, Optional ByVal v8 As Boolean = False, Optional ByVal v9 As Boolean = False, Optional ByVal v10 As Boolean = False, Optional ByVal v11 As Boolean = False)
        WCfgLstSng(a, key, v1, v2, v3, v4, v5, v6, v7, v8, v9, v10, v11)
    End Sub

    Public Sub WCfgLstInt(ByVal a As String, ByVal key As String, ByVal v1 As Short, Optional ByVal v2 As Short = 0, Optional ByVal v3 As Short = 0, Optional ByVal v4 As Short = 0, Optional ByVal v5 As Short = 0, Optional ByVal v6 As Short = 0, Optional ByVal v7 As Short = 0, Optional ByVal v8 As Short = 0, Optional ByVal v9 As Short = 0)
        WCfgLstSng(a, key, v1, v2, v3, v4, v5, v6, v7, v8, v9)
    End Sub

    Public Sub WCfgLstSng(ByVal a As String, ByVal key As String, ByVal v1 As Single, Optional ByVal v2 As Single = 0, Optional ByVal v3 As Single = 0, Optional ByVal v4 As Single = 0, Optional ByVal v5 As Single = 0, Optional ByVal v6 As Single = 0, Optional ByVal v7 As Single = 0, Optional ByVal v8 As Single = 0, Optional ByVal v9 As Single = 0, Optional ByVal v10 As Single = 0, Optional ByVal v11 As Single = 0)
        Dim v() As Single = {v1, v2, v3, v4, v5, v6, v7, v8, v9, v10, v11}
        Dim s As String = ""
        For Each x As Single In v
            If s > "" Then s &= " "
            s &= Uformat(x)
        Next
        WCfgStr(a, key, s, False)
    End Sub
#End Region

#Region "Menus construits par programme"
    ''' <summary>
    ''' With i = 0 the item already at InsertingPos (the one the designer placed) is relabelled;
    ''' with i &gt; 0 a new item is inserted at i + InsertingPos. A caption "-" gives a separator.
    ''' The Tag carries the command: a click hands it to tag2cmd of the form that owns the menu.
    ''' </summary>
    Public Sub createMenuItems(ByRef parentItem As ToolStripMenuItem, ByRef i As Short, ByRef caption As String, ByRef COMMANDE As String, Optional ByRef InsertingPos As Short = 0)
        Dim pos As Integer = i + InsertingPos
        Dim it As ToolStripItem
        With parentItem.DropDownItems
            If i > 0 Or pos >= .Count Then
                If caption = "-" Then it = New ToolStripSeparator Else it = New ToolStripMenuItem
                If pos > .Count Then pos = .Count
                .Insert(pos, it)
            Else
                it = .Item(pos)
            End If
        End With
        it.Text = MsgNum1(caption)
        it.Tag = COMMANDE
        it.Visible = True
        ' A designer item that belongs to a control array already reaches the form through the
        ' array's Click handler.
        If Not TypeOf it Is ToolStripSeparator AndAlso Not InControlArray(it) Then
            RemoveHandler it.Click, AddressOf createMenuItems_Click
            AddHandler it.Click, AddressOf createMenuItems_Click
        End If
    End Sub

    ''' <summary>
    ''' The form whose menu holds the item, else the main window.
    ''' </summary>
    Private Function MenuOwnerForm(ByVal it As ToolStripItem) As Form
        Dim top As ToolStripItem = it
        Dim frm As Form = Nothing
        Do While top.OwnerItem IsNot Nothing
            top = top.OwnerItem
        Loop
        If top.Owner IsNot Nothing Then frm = top.Owner.FindForm()
        If frm Is Nothing Then frm = My.Forms.MainForm
        Return frm
    End Function

    Private Function InControlArray(ByVal it As ToolStripItem) As Boolean
        Dim frm As Form = MenuOwnerForm(it)
        For Each f As System.Reflection.FieldInfo In frm.GetType().GetFields(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic)
            If GetType(Microsoft.VisualBasic.Compatibility.VB6.BaseControlArray).IsAssignableFrom(f.FieldType) Then
                Dim arr As Microsoft.VisualBasic.Compatibility.VB6.BaseControlArray = f.GetValue(frm)
                If arr IsNot Nothing AndAlso arr.GetIndex(it) >= 0 Then Return True
            End If
        Next
        Return False
    End Function

    Private Sub createMenuItems_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs)
        Dim it As ToolStripItem = eventSender
        Dim frm As Object = MenuOwnerForm(it)
        frm.tag2cmd(CStr(it.Tag))
    End Sub

    ''' <summary>
    ''' Shows the recent files (NomDer(1..Nder)) after the _FicDer_0 separator of the main
    ''' window's file menu, "&amp;n name", and hides the unused entries. A click goes to the main
    ''' window's ficder_Click.
    ''' </summary>
    Public Sub affMnuDer()
        Dim i As Short
        Dim it As ToolStripItem
        Dim frm As Object = My.Forms.MainForm
        Dim sep As ToolStripItem = frm._FicDer_0
        Dim items As ToolStripItemCollection = CType(sep.OwnerItem, ToolStripDropDownItem).DropDownItems
        Dim p As Integer = items.IndexOf(sep)
        Dim h As System.Reflection.MethodInfo = frm.GetType().GetMethod("ficder_Click")
        For i = 1 To MAXDER
            If p + i >= items.Count Then
                it = New ToolStripMenuItem
                items.Add(it)
                If h IsNot Nothing Then AddHandler it.Click, [Delegate].CreateDelegate(GetType(EventHandler), frm, h)
            End If
            it = items(p + i)
            If i <= Nder Then it.Text = "&" & Chr(48 + i) & " " & NomDer(i)
            it.Visible = (i <= Nder)
        Next
        sep.Visible = (Nder > 0)
    End Sub
#End Region

    ''' <summary>
    ''' Records the study folder (disc, or f when given) as the current study, the registry value
    ''' that init reads back at the next start.
    ''' </summary>
    Public Sub savDisc(ByVal f As String)
        If f > "" Then disc = f
        Dim d As String = disc
        If Right(d, 1) = "\" And Len(d) > 3 Then d = Left(d, Len(d) - 1)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Welvidex\GARBERO Platform\" & GARBERO_Release, "CurrentStudy", d)
    End Sub

    ''' <summary>
    ''' Lets the windows process their pending events between two macro commands, so that a stop
    ''' asked by the user is seen. With ShowLevel the caption names the macro being run.
    ''' </summary>
    Public Sub Macro_DoEvents(Optional ByVal ShowLevel As Boolean = True)
        If ShowLevel And NbNivmac > 0 Then maincaption(NomMac(NbNivmac))
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Adds a button to a tool strip: its Name is the command key that the ItemClicked handler
    ''' reads, its image the ImageKey in the strip's ImageList.
    ''' </summary>
    Public Sub TBR_AddBtn(ByVal tbr As ToolStrip, ByVal key As String, ByVal imageKey As String, ByVal tip As String)
        Dim b As New ToolStripButton
        b.Name = key
        b.ImageKey = imageKey
        b.ToolTipText = tip
        b.DisplayStyle = ToolStripItemDisplayStyle.Image
        tbr.Items.Add(b)
    End Sub

    ' Missing value in a text field (Affi_DIMdef/Recu_DIMdef): the same marker as the tables'
    ' unset statistics.
    Public Const VAL_ERR_LOG As Single = gVALINVAL

    ' VB6 key codes used by the keyboard handlers.
    Public Const vbKeyA As Short = Keys.A
    Public Const vbKeyC As Short = Keys.C
    Public Const vbKeyK As Short = Keys.K
    Public Const vbKeyP As Short = Keys.P
    Public Const vbKey1 As Short = Keys.D1
    Public Const vbKey2 As Short = Keys.D2
    Public Const vbKey3 As Short = Keys.D3
    Public Const vbKey4 As Short = Keys.D4
    Public Const vbKeyLeft As Short = Keys.Left
    Public Const vbKeyRight As Short = Keys.Right
    Public Const vbKeyUp As Short = Keys.Up
    Public Const vbKeyDown As Short = Keys.Down

    ' Marks a value that was not given, for optional Single arguments and list entries (a value
    ' no moment or thickness takes).
    Public Const EPS As Single = 1.0E-30F

    ''' <summary>
    ''' The common error messages of the input forms (numbers in the message files).
    ''' </summary>
    Public Enum ML_erreur As Short
        ERR_controleINCONNU = -37
        ERR_txtVIDE = -48
        ERR_txtNOMsyntaxe = -158
        ERR_txtPREMletLAID = -159
        ERR_txtNOMelt = -160
        txt_aide_nom_gam = -1105
    End Enum

    Partial Class ObvaLin
        ' VB6 printer constants.
        Public Enum OrientationConstants As Short
            vbPRORPortrait = 1
        End Enum
        Public Enum ScaleModeConstants As Short
            vbTwips = 1
            vbMillimeters = 6
        End Enum
    End Class

End Module
