Option Strict Off
Option Explicit On

Partial Module tables

    ' A value that is not there: an unusable cell, a statistic not yet set (tables.5 starts the
    ' column statistics with it).
    Public Const gVALINVAL As Single = -2147484.0F
    Public Const m_Lo As Single = gVALINVAL

    ''' <summary>
    ''' How a document-list entry is filtered (GDoc_ModeFtr): no filter, the table's own filter,
    ''' or a drawing sequence named in GDoc_NomFtr. The values are those of GDoc_TYPE.e_FtrMode.
    ''' </summary>
    Public Enum e_ModeFiltre As Byte
        Aucun = 0
        Table = 1
        SeqTracage = 2
    End Enum

    ''' <summary>
    ''' Title alignment of the printed tables, as stored in [TITLE] ALIGN (0 left, 1 centre,
    ''' 2 right).
    ''' </summary>
    Public Enum NotesAlignters As Short
        LeftAligned = 0
        CenterAligned = 1
        RightAligned = 2
    End Enum

    ''' <summary>
    ''' Prints the table on the local printer through Table_ImprimerX. titre and Orientation are
    ''' what the common dialog gave; Table_ImprimerX prints with its own title, in portrait.
    ''' </summary>
    Public Sub Table_Imprimer(ByRef lvw As ListView, ByVal titre As String, ByVal Orientation As Short)
        Table_ImprimerX(lvw)
    End Sub

    ''' <summary>
    ''' Adds entry i to the Tables submenus of the document editor (Ajouter and Insérer, kept in
    ''' step): its caption, and the command that mnuAjTable_Click/mnuInsTable_Click send as
    ''' AJOUT./INSER. + command. i is advanced.
    ''' </summary>
    Public Sub GDoc_Aj_mnuTable(ByRef i As Short, ByVal caption As String, ByVal COMMANDE As String)
        Dim f As G_DOC = My.Forms.G_DOC
        Gdoc_Cmd_MnuTable(i) = COMMANDE
        GDoc_Aj_mnu(f.mnuAjTables, f._mnuAjTable_0, i, caption, AddressOf f.mnuAjTable_Click)
        GDoc_Aj_mnu(f.mnuInsTables, f._mnuInsTable_0, i, caption, AddressOf f.mnuInsTable_Click)
        i = i + 1
    End Sub

    ''' <summary>
    ''' The same for the Notes submenus (mnuAjNote_Click/mnuInsNote_Click).
    ''' </summary>
    Public Sub GDoc_Aj_mnuNote(ByRef i As Short, ByVal caption As String, ByVal COMMANDE As String)
        Dim f As G_DOC = My.Forms.G_DOC
        Gdoc_Cmd_MnuNote(i) = COMMANDE
        GDoc_Aj_mnu(f.mnuAj_Notes, f._mnuAjNote_0, i, caption, AddressOf f.mnuAjNote_Click)
        GDoc_Aj_mnu(f.mnuInsNotes, f._mnuInsNote_0, i, caption, AddressOf f.mnuInsNote_Click)
        i = i + 1
    End Sub

    Private Sub GDoc_Aj_mnu(ByVal parent As ToolStripMenuItem, ByVal first As ToolStripItem, ByVal i As Short, ByVal caption As String, ByVal handler As EventHandler)
        Dim it As ToolStripItem
        Dim pos As Integer = parent.DropDownItems.IndexOf(first) + i
        If i > 0 Then
            it = New ToolStripMenuItem
            parent.DropDownItems.Insert(pos, it)
        Else
            it = first
        End If
        it.Text = MsgNum1(caption)
        it.Visible = True
        RemoveHandler it.Click, handler
        AddHandler it.Click, handler
    End Sub

End Module
