Option Strict Off
Option Explicit On
''' <summary>
''' The main display options (PROP_TYJ) and main note options (BL_Ed_Opt1) of one joint type or
''' of all types, opened from the icons, the keys, a double click on the drawing and the tables.
''' Both forms act on the types marked in Selec, as the tables mark them before opening them.
''' </summary>
Partial Module BOLERO1

    ''' <summary>
    ''' typ is a joint type (1 to 29); any other value (9999, e_JType.CM) means the current joint,
    ''' ATT_typ, which the callers set just before.
    ''' </summary>
    Public Sub Disp_Opt1(ByVal typ As COMMUN.e_JType)
        If Not (0 < typ And typ < 30) Then typ = ATT_typ
        If Not (0 < typ And typ < 30) Then Exit Sub
        If Not OptAffAtt(typ).exist Then Exit Sub
        Mat_raz(Selec, 0)
        Selec(typ) = True
        OuvreOnglet = 0
        PROP_TYJ.ShowDialog()
    End Sub

    ''' <summary>Display options of every joint type the program has.</summary>
    Public Sub Disp_Opt1_999()
        Selec_TousTypes()
        OuvreOnglet = 0
        PROP_TYJ.ShowDialog()
    End Sub

    ''' <summary>Note options of the current joint type.</summary>
    Public Sub Note_Opt1()
        If Not (0 < ATT_typ And ATT_typ < 30) Then Exit Sub
        If Not OptAffAtt(ATT_typ).exist Then Exit Sub
        Mat_raz(Selec, 0)
        Selec(ATT_typ) = True
        BL_Ed_Opt1.ShowDialog()
    End Sub

    ''' <summary>Note options of every joint type the program has.</summary>
    Public Sub Note_Opt1_999()
        Selec_TousTypes()
        BL_Ed_Opt1.ShowDialog()
    End Sub

    Private Sub Selec_TousTypes()
        Dim t As Short
        Mat_raz(Selec, 0)
        For t = COMMUN.e_JType.enc To 29
            Selec(t) = OptAffAtt(t).exist
        Next
    End Sub
End Module

Partial Module COMMUN
    ''' <summary>
    ''' Changes the study folder: disc takes the chosen folder, which heads the recent list (an
    ''' entry ending in "\" reopens the folder, see ficder_Click) and is stored by savDisc.
    ''' </summary>
    Public Sub ChgDISC()
        Dim r As String = SelectFolder(MsgNum("#-693#", False), disc)
        If r = "" Then Exit Sub
        If Right(r, 1) <> "\" Then r = r & "\"
        disc = r
        saveder(disc)
        savDisc("")
    End Sub
End Module

Module ML_Options
    ''' <summary>
    ''' The name of a mouse button in a tooltip such as "G=Sauver M=... D=...", as message codes
    ''' that the caller runs through MsgNum: the labels of the Options\Environnement window.
    ''' </summary>
    Public Function wButon(ByVal buton As CONSTANT.e_MouseButton) As String
        Select Case buton
            Case CONSTANT.e_MouseButton.LEFT : Return "#-801#"
            Case CONSTANT.e_MouseButton.MIDDLE : Return "#-815#"
            Case CONSTANT.e_MouseButton.RIGHT : Return "#-802#"
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>
    ''' The pens of the joint drawings that the common pen table (PEN_TabInit) does not make for
    ''' this program: the point forces (penEFP: centres of bolt groups, loads of the tools).
    ''' </summary>
    Public Sub PEN_TabInit_Prog()
        ' PEN_TabInit numbers the pens again on each call, so this one is added each time too.
        nPEN = nPEN + 1
        penEFP = nPEN
        With PEN_tab(penEFP)
            .Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red)
            .Name = "PONCTUALFORCES"
            .Title = msgout(-514)
            .Width = 1
        End With
    End Sub

    ''' <summary>
    ''' Sends the current joint file (fic) by mail with the common attachments, as the joint files
    ''' table sends its selection (MJ_tab_fic.JFiles_SendTo).
    ''' </summary>
    Public Sub PRG_SendAnEmail()
        Dim Nb As Short = 0
        Dim FileList(12) As String
        If fic > "" AndAlso FichierExiste(fic, False) Then
            Nb = Nb + 1
            FileList(Nb) = fic
        End If
        Add_CommonAttachedFiles(Nb, FileList)
        SendAnEmail("Attache " & NameFile(fic), "", "", "support@vendor.example", Nb, FileList, True)
    End Sub

    ''' <summary>
    ''' The state of an option in a sentence of a note ("l'option ... est activée"); forme 1, for a
    ''' field of the note's templates, starts it with a capital.
    ''' </summary>
    Public Function wOptionStatus(ByVal actif As Boolean, Optional ByVal forme As Short = 0) As String
        Dim s As String = IIf(actif, "activée", "désactivée")
        If forme = 1 Then s = UCase(Left(s, 1)) & Mid(s, 2)
        Return s
    End Function
End Module

''' <summary>
''' Kind of an accidental load case: it decides the case name that XX_AJ_XCAS gives (NA, VA or
''' ACC) and is kept with the case (cha_tab().AccType). 0 is the default of LAST.ATYPE.
''' </summary>
Public Enum e_AccType
    other = 0
    snow = 1
    wind = 2
End Enum

Partial Module COMMUN
    Public Function AccType2Name(ByVal AccType As e_AccType) As String
        Select Case AccType
            Case e_AccType.snow : Return "Neige accidentelle"
            Case e_AccType.wind : Return "Vent accidentel"
            Case Else : Return "Accidentelle"
        End Select
    End Function

    ''' <summary>The accidental kinds, each with its value as item data, as Qtype_ini_cmb does.</summary>
    Public Sub AType_ini_cmb(ByVal cmb As System.Windows.Forms.ComboBox)
        Dim t As e_AccType
        cmb.Items.Clear()
        For t = e_AccType.other To e_AccType.wind
            CMB_AddItemData(cmb, AccType2Name(t), CShort(t))
        Next
    End Sub
End Module
