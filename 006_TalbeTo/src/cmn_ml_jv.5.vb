' Writes an isolated-footing export file, picks which load cases of one nature are exported for
' each column, and handles the data-file save, quit and reset prompts, display-options files,
' selection-record blocks and covering property lookups. ESI_Export_Init opens the output and
' returns its file number through nufic. The other export routines write to that number.
' ESI_Export_nunoe_test_ByCaseType fills NomCasARH and writes warnings to hERR. The passed header
' is written once before the first warning and then cleared. Most routines read or change shared
' state in COMMUN, CMN_CM, METAL and module variables such as ficref, fic and rac.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Module cmn_ml_jv



    ''' <summary>
    ''' Opens f for output and writes the file's opening VERSION line followed by the number 24. The
    ''' file number comes back in nufic so the caller can keep writing to the same file.
    ''' </summary>
    Sub ESI_Export_Init(ByVal f As String, ByRef nufic As Short)

        MainMESSAGE(f & " en cours d'écriture", False)

        ' FreeFile returns an unused file number. The caller must close it when the export is
        ' done.
        nufic = FreeFile()
        FileOpen(nufic, f, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        ' The wait cursor is set here and is not restored in this routine.
        SetCurrentCursor(Cursors.WaitCursor)
        PrintLine(nufic, "VERSION")
        PrintLine(nufic, 24)

    End Sub

    ''' <summary>
    ''' Selects which cases of type CaseType are kept and names them in NomCasARH. For each of the
    ''' six result columns of rea, the case with the largest positive value and the case with the
    ''' most negative value are added to Lst, and caspot counts them. Wind cases are then mapped
    ''' onto eight target names. Cases of this type that are not in Lst, or that lie past position
    ''' NbMax in it, get an empty name, which excludes them from the export.
    ''' </summary>
    Sub ESI_Export_nunoe_test_ByCaseType(ByVal nufic As Short, _
                                         ByVal nupot As Short, _
                                         ByVal CaseType As e_CaseType, _
                                         ByVal NbMax As Short, _
                                         ByVal rea As Single(,), _
                                         ByRef NomCasARH() As String, _
                                         ByRef Nerr As Short, _
                                         ByVal hERR As Integer, _
                                         ByRef header As String)
        '
        ' cette routine doit déterminer le nombre et la nature des cas influents
        ' pour déterminer ceux à exporter

        Dim rea_inf As Single
        ' rea_inf and rea_sup are not reset for each column. The ksup = 0 and kinf = 0 tests make
        ' the first qualifying case replace the previous column's extreme.
        Dim rea_sup As Single

        Dim Lst(80) As Short
        Dim Lst_byval() As Boolean
        Dim caspot As Short

        Dim k As Short
        Dim maxval As Single

        Dim kinf As Short                    ' cas qui génére l'effort min (traction)
        Dim ksup As Short                    ' cas qui génére l'effort max (compression)


        Dim iLst As Short

        Dim i As Short


        ' Example for one column: case 3 = 5.2, case 7 = -1.1, case 9 = 0.0005 gives ksup = 3 and
        ' kinf = 7. Case 9 is skipped because values within ±0.001 count as zero.
        For i = 1 To 6

            kinf = 0
            ksup = 0

            For iLst = 1 To CMN_CM.nbcas
                k = iLst
                If (CMN_CM.nat(k) = CaseType) Then
                    maxval = rea(k, i)
                    Select Case maxval
                        Case Is > 0.001F
                            ' The comparisons are strict, so on a tie the earlier case number is
                            ' kept.
                            If maxval > rea_sup Or ksup = 0 Then
                                ksup = k
                                rea_sup = maxval
                            End If
                        Case Is < -0.001F
                            If maxval < rea_inf Or kinf = 0 Then
                                kinf = k
                                rea_inf = maxval
                            End If
                    End Select

                End If
            Next iLst

            If ksup > 0 Then
                Call COMMUN.Aj_LstInt(ksup, caspot, Lst)
            End If

            If kinf > 0 Then
                Call COMMUN.Aj_LstInt(kinf, caspot, Lst)
            End If
        Next i

        Dim str_VXPS As Short
        Dim str_VXPD As Short
        Dim str_VXMS As Short
        Dim str_VXMD As Short
        Dim str_VYPS As Short
        Dim str_VYPD As Short
        Dim str_VYMS As Short
        Dim str_VYMD As Short

        Dim numlst As Short

        Dim STR_NOMVENT As String

        Dim Str_NomVXVY() As String
        Dim Str_NomVXVY_CasByCase() As Boolean

        If CaseType = e_CaseType.WIND Then

            ' Slot 0 stays empty, so a name that matches no alias (numlst = 0) reads back as ""
            ' and is deferred to the second pass.
            ReDim Str_NomVXVY(0 To 10)
            str_VXPS = 1 : str_VXPD = 2 : str_VXMS = 3 : str_VXMD = 4
            str_VYPS = 5 : str_VYPD = 6 : str_VYMS = 7 : str_VYMD = 8
            Str_NomVXVY(0) = ""
            Str_NomVXVY(str_VXPS) = "VXPS"
            Str_NomVXVY(str_VXPD) = "VXPD"
            Str_NomVXVY(str_VXMS) = "VXMS"
            Str_NomVXVY(str_VXMD) = "VXMD"
            Str_NomVXVY(str_VYPS) = "VYPS"
            Str_NomVXVY(str_VYPD) = "VYPD"
            Str_NomVXVY(str_VYMS) = "VYMS"
            Str_NomVXVY(str_VYMD) = "VYMD"

            ReDim Str_NomVXVY_CasByCase(80)

            ' Only the first NbMax listed cases are named directly, matching the limit applied at
            ' the end of the routine.
            For i = 1 To mini(NbMax, caspot)
                k = Lst(i)
                STR_NOMVENT = COMMUN.ncas(k)


                ' A name that does not start with V but starts with Wind_NamePrefix gets a leading
                ' V, so it can match the aliases below.
                If Not COMMUN.StrLeft(STR_NOMVENT, "V", False) Then
                    If COMMUN.wStrLeft(STR_NOMVENT, Wind_NamePrefix) Then
                        STR_NOMVENT = "V" & STR_NOMVENT
                    End If
                End If

                ' Several aliases fold onto each of the eight target names, compared in upper
                ' case.
                Select Case UCase(STR_NOMVENT)
                    Case "VGS", "VXPS", "VXP1S", "VXP2S" : numlst = str_VXPS
                    Case "VGD", "VXPD", "VXP1D", "VXP2D" : numlst = str_VXPD
                    Case "VDS", "VXMS", "VXM1S", "VXM2S" : numlst = str_VXMS
                    Case "VDD", "VXMD", "VXM1D", "VXM2D" : numlst = str_VXMD

                    Case "VPS", "VP1S", "VZPS", "VZP1S", "VZP2S" : numlst = str_VYPS
                    Case "VPD", "VP1D", "VZPD", "VZP1D", "VZP2D" : numlst = str_VYPD
                    Case "VP2S", "VZMS", "VZM1S", "VZM2S" : numlst = str_VYMS
                    Case "VP2D", "VZMD", "VZM1D", "VZM2D" : numlst = str_VYMD
                    Case Else
                        numlst = 0
                End Select

                STR_NOMVENT = Str_NomVXVY(numlst)

                ' Clearing the slot lets each target name be used only once. A second case with
                ' the same alias reads "" and is deferred.
                Str_NomVXVY(numlst) = ""              'on efface le nom du cas passé ...

                If STR_NOMVENT > "" Then
                    NomCasARH(k) = STR_NOMVENT
                    his("Correspondance Nom Vent " & COMMUN.ncas(k) & "-->" & NomCasARH(k), False, False)
                Else
                    Str_NomVXVY_CasByCase(k) = True
                End If
            Next i

            Dim Str_NomVXVY_NoMatch As String
            Dim SNb_NomVXVY_NoMatch As Short

            Str_NomVXVY_NoMatch = ""
            SNb_NomVXVY_NoMatch = 0

            ' Deferred cases take, in case order, the first target name still unused from slot 1
            ' to 8. For example, if VXPS is taken and VXPD is free, the next deferred case becomes
            ' VXPD.
            For k = 1 To CMN_CM.nbcas
                If Str_NomVXVY_CasByCase(k) Then
                    For numlst = 1 To 8
                        If Str_NomVXVY(numlst) > "" Then
                            NomCasARH(k) = Str_NomVXVY(numlst)
                            his("Correspondance Nom Vent " & COMMUN.ncas(k) & "-->" & NomCasARH(k), False, False)
                            Str_NomVXVY(numlst) = ""
                            Exit For
                        End If
                    Next numlst
                    ' A deferred case whose entry is still empty is counted and listed. Nerr grows
                    ' even when the warning below is switched off.
                    If (NomCasARH(k)) = "" Then
                        SNb_NomVXVY_NoMatch = SNb_NomVXVY_NoMatch + 1
                        Str_NomVXVY_NoMatch = Str_NomVXVY_NoMatch & " " & COMMUN.ncas(k)
                        Nerr = Nerr + 1               ' pas de nom de vent 
                    End If
                End If
            Next


            If SNb_NomVXVY_NoMatch > 0 And SML_Warning_WindsNames_NoMatch Then
                ' header is ByRef. It is printed once, after a blank line, then cleared so later
                ' warnings for the same caller do not repeat it.
                If header > "" Then
                    PrintLine(hERR)
                    PrintLine(hERR, header)
                    header = ""
                End If

                Str_NomVXVY_NoMatch = Trim(Str_NomVXVY_NoMatch)
                Select Case SNb_NomVXVY_NoMatch
                    Case 1
                        PrintLine(hERR, "   Le nom de vent <" & Str_NomVXVY_NoMatch & "> n'a pas de correspondance dans ARCHE")
                        PrintLine(hERR, "   --> Ce vent n'est pas exporté vers ARCHE Semelle")
                    Case Is > 1
                        PrintLine(hERR, "   Les noms de vent <" & Str_NomVXVY_NoMatch & "> n'a pas de correspondances dans ARCHE")
                        PrintLine(hERR, "   --> Ces vents ne sont pas exportés vers ARCHE Semelle")
                End Select
                PrintLine(hERR, "   --> Vous pouvez désactiver ce warning dans la fenêtre d'options de l'export vers ARCHE Semelle")

            End If
        End If


        ' Lst_byval flags the listed cases so the next loop can blank the names of the unlisted
        ' cases of this type. Cases of other types are left as they are.
        ReDim Lst_byval(80)

        For iLst = 1 To caspot
            k = Lst(iLst)
            Lst_byval(k) = True
        Next iLst

        For k = 1 To CMN_CM.nbcas
            If CMN_CM.nat(k) = CaseType AndAlso Lst_byval(k) = False Then
                NomCasARH(k) = ""
            End If
        Next k
        '
        ' Maj du nombre de cas 
        '




        If caspot > NbMax Then

            ' The header is written on the same terms as for the wind warning.
            If header > "" Then
                PrintLine(hERR)
                PrintLine(hERR, header)
                header = ""
            End If

            Dim nat_str As String
            nat_str = CMN_CM.nature2name(CaseType)

            ' Nerr is incremented once, however many cases exceed the limit.
            PrintLine(hERR, "   Le poteau " & nupot & " a " & caspot & " " & CMN_CM.nature2name(CaseType) & " défavorables alors que ARCHE Semelle est limité à " & NbMax)
            Nerr = Nerr + 1

            Select Case NbMax
                Case 1
                    PrintLine(hERR, "   --> seul le premier cas va être exporté")
                Case Is > 1
                    PrintLine(hERR, "   --> seuls les " & NbMax & " premiers cas vont être exportés")
            End Select

            ' The cases kept are the first NbMax entries of Lst, in the order they were added. The
            ' rest lose their names.
            For i = NbMax + 1 To caspot
                k = Lst(i)
                NomCasARH(k) = ""
            Next

        End If

    End Sub
    ''' <summary>
    ''' Writes one footing section to nufic in a fixed order: style, link file, characteristics,
    ''' hypotheses, geometry, placement and a single zero effort. The position is given as x, z, y.
    ''' </summary>
    Sub ESI_Export_nunoe_init(ByVal nufic As Short, _
                        ByVal nupot As Short, _
                        ByVal x As Single, ByVal z As Single, ByVal y As Single)


        Dim Str_nu As String
        Dim Str_x As String

        PrintLine(nufic, "*SEMELLE_ISOLEE")
        PrintLine(nufic, "#STYLE_FERRAILLAGE")

        Dim STR_StyleFerraillage As String

        ' The reinforcement style depends on the concrete code. An empty or unknown style is
        ' written as "defaut".
        Select Case (COMMUN.ConcreteCode)
            Case e_GARBEROConcreteCode.EC : STR_StyleFerraillage = SML_StyleEC
            Case e_GARBEROConcreteCode.FR : STR_StyleFerraillage = SML_StyleFR
            Case Else
                STR_StyleFerraillage = ""
        End Select

        If STR_StyleFerraillage = "" Then STR_StyleFerraillage = "defaut"
        ' Spaces are replaced with ChrW(4) so the value stays one token on a space-separated line.
        ' ficref gets the same treatment below, or "-" when it is empty.
        PrintLine(nufic, Replace(STR_StyleFerraillage, " ", ChrW(4), 1, -1, CompareMethod.Binary))
        PrintLine(nufic, "#FICHIER_LIAISON")
        PrintLine(nufic, "Aucun")

        PrintLine(nufic, "#CARACTERISTIQUE")

        Str_nu = IIf(ficref > "", Replace(ficref, " ", ChrW(4), 1, -1, CompareMethod.Binary), "-")

        Dim Z_terrain As Single

        Z_terrain = 0
        Dim nupot_byval As Short
        nupot_byval = nupot

        Dim MyStr As String

        ' The characteristics line holds SML_etage, the reference name, a ground level of 0, the
        ' column number, 0 and S.
        MyStr = SML_etage & " " & Str_nu & " " & Z_terrain & " " & nupot_byval

        Dim l As Single
        Dim s As String

        l = 0
        s = "S"


        MyStr = MyStr & " " & l & " " & "S"


        PrintLine(nufic, MyStr)
        PrintLine(nufic, "#HYPOTHESE")
        PrintLine(nufic, "25 500 0 0.025")
        PrintLine(nufic, "#GEOMETRIE_ACIER")


        Dim a As Single
        Dim b As Single
        Dim h As Single


        ' A zero length defaults to 1.95. A negative width or height is a ratio of the length:
        ' SML_Width = -0.5 with a = 2 gives b = 1.0. A zero width equals the length, and a zero
        ' height becomes 0.45.
        a = SML_Length
        If a = 0 Then a = 1.95

        b = SML_Width
        Select Case b
            Case Is < 0 : b = -b * a
            Case 0 : b = a
        End Select

        h = SML_Height
        Select Case h
            Case Is < 0 : h = -h * a
            Case 0 : h = 0.45

        End Select
        MyStr = "SEMELLE_ISOLEE T " & ChgComma(a, b, h, "", "", "", "")

        MyStr = MyStr & " " & "0 0 0"

        PrintLine(nufic, MyStr)

        PrintLine(nufic, "0 1")
        PrintLine(nufic, "0")


        PrintLine(nufic, "#IMPLANTATION")

        PrintLine(nufic, "1")
        ' Coordinates are rounded to three decimals before the separator conversion. The Replace
        ' below collapses double spaces in one pass only.
        Str_x = Round(x, 3) & " " & Round(z, 3) & " " & Round(y, 3)

        Str_x = ChgComma(Str_x, "", "", "", "", "", "")

        Str_x = Replace(Str_x, "  ", " ", 1, -1, CompareMethod.Binary)

        PrintLine(nufic, Str_x)

        PrintLine(nufic, "#EFFORT")
        PrintLine(nufic, "1")

        PrintLine(nufic, "P 0.0 0.0 0.0")
        PrintLine(nufic, "0 0 0")
        PrintLine(nufic, "0 0")


    End Sub

    ''' <summary>
    ''' Gets a file name from the running macro or from a save dialog filtered on the rac &amp; "F"
    ''' extension. An empty name means nothing was chosen: nothing is saved and the result is False.
    ''' </summary>
    Function Sauver_FicStd_Sous() As Boolean
        Dim fic2 As String

        If macrorun() Then
            fic2 = MacroSaisieNomFic("")
        Else
            fic2 = Main_ShowSave(ficref, Prog & "|*." & rac & "F", rac & "F", "", dSTANDARD)
        End If

        If fic2 > "" Then

            SaveDATA(fic2)                ' sauvegarde le fichier de données

            test_SurSavMLF_AutoSavUTI()
            affMnuDer()
            Return True

        End If
        Return False
    End Function

    ''' <summary>
    ''' Same flow as Sauver_FicStd_Sous, using the data-file dialog and redrawing after the save.
    ''' </summary>
    Public Function Sauver_FicDon_Sous() As Boolean
        Dim fic As String


        If macrorun() Then
            fic = MacroSaisieNomFic("")
        Else
            fic = Main_ShowSave_FicDon()
        End If
        If fic > "" Then
            Call SaveDATA(fic)                ' sauvegarde le fichier de données

            test_SurSavMLF_AutoSavUTI()
            affMnuDer()
            redess()
            Return True
        End If
        Return False
    End Function

    ' nomme automatiquement le fchier UTI en fonction du fichier ouvert
    Public Function NomAutoFicUTI() As String
        Dim applig As String = "UTI"
        ' fic here is the shared module variable, not a local. Its folder is used for the
        ' automatic name.
        Dim appcol As String = ExtractPath(fic)        'repertoire de travail courant
        Dim rev As Single = 0

        Return NomAutoFicXXX(applig, appcol, rev)

    End Function

    Public Function testQUIT() As Boolean

        ' The save prompt appears only when the data is modified and no macro is running.
        ' Otherwise the function returns True straight away.
        Select Case IsDonModif() And Not macrorun()
            Case Is <> 0

                Select Case MsgBox("Les données n'ont pas été sauvées !" & cr _
                         & "Voulez-vous le faire ?", MsgBoxStyle.YesNoCancel, titre_prog)

                    ' Yes continues only if the save actually happened. No continues without
                    ' saving.
                    Case MsgBoxResult.Yes : If Not Sauver_FicDon_Sous() Then Return False
                    Case MsgBoxResult.No
                    ' Cancel, or a save that was not done, returns False, which stops the caller
                    ' from quitting or resetting.
                    Case MsgBoxResult.Cancel : Return False
                End Select

        End Select
        Return True
    End Function

    ' controle de la validité de la sauvegarde des données

    Public Function testINIT() As Boolean

        ' The program data is reset and auto-save restarted only after the user has agreed to lose
        ' or has saved any changes.
        If Not testQUIT() Then Return False

        init_données_prog(True)
        AutoSavIni()

        Return True
    End Function

    ' chargement d'un fichier d'affichage
    Public Sub cmdOptAff_Charger()
        Dim ficName As String

        If macrorun() Then
            ficName = MacroSaisieNomFic("")
        Else
            Dim Filter As String
            Dim FileName As String
            Filter = "Affichage|*." & rac & "G"
            FileName = rac & "G"
            ficName = Main_ShowOpen(Filter, FileName, "fichier d'affichage", rac & "G", dSTANDARD, "", False, False)
        End If

        If ficName > "" Then
            ' The file name is written to the history only in interactive use.
            If Not macrorun() Then his(ficName, False, False)
            Call OPTGRA_load(ficName, False)


            redess()
        End If
    End Sub

    ''' <summary>
    ''' Builds a path of the form dSTANDARD + "DEFAUT_" + nom + "." + rac + "G" and loads it only if
    ''' the file exists, so a missing default is skipped silently.
    ''' </summary>
    Public Sub OPTGRA_load_defaut(ByRef nom As String)
        Dim fic As String

        fic = dSTANDARD & "DEFAUT_" & nom & "." & rac & "G"

        If My.Computer.FileSystem.FileExists(fic) Then
            Call OPTGRA_load(fic, False)
            his("' Chargement automatique du fichier " & fic, False, False)
        End If
    End Sub

    Public Sub OPTGRA_save_defaut(ByRef nom As String)
        Dim fic As String

        fic = dSTANDARD & "DEFAUT_" & nom & "." & rac & "G"
        ' Writes to the same path that OPTGRA_load_defaut reads, overwriting any earlier default.
        Call OPTGRA_save(fic, False, True)
    End Sub

    ' chargement

    Public Sub LoadBlocCMN(ByRef Nb As Short, ByRef cmn() As t_cmn, ByRef nblin As Short, Optional ByRef max As Short = 9999)
        Dim i As Short
        For i = 1 To nblin
            Call UTILectLig()
            Nb = maxi(Nb, nulin)
            Nb = mini(Nb, max)

            If nulin <= max Then
                With cmn(nulin)
                    .nom = xac(1)
                    .groupe = xai(1)
                    .nu = xai(2)
                    .exist = True
                    .Selec = xai(3)
                    .nupha = xai(4)

                    .masquer = xai(5)           ' pour les barres CMN
                End With
            End If
        Next i
    End Sub
    ' création du bloc 
    Public Sub SaveBlocCMN(ByRef nu As Short, ByVal BlockName As String, ByRef Nb As Short, ByRef cmn() As t_cmn)
        ' Existing entries are counted first because the block declaration needs the record count
        ' before the records are written.
        Dim k As Short
        Dim i As Short

        i = 0
        For k = 1 To Nb
            If cmn(k).exist Then i = i + 1
        Next k
        Call DecBlocUTI(nu, BlockName, i, 5, 1, 0)

        '
        For k = 1 To Nb
            If cmn(k).exist Then
                With cmn(k)
                    ' Each record keeps its index k, so loading restores entries to the same
                    ' positions even where there are gaps.
                    Call WriteLine(nu, k, NoBlanc(.nom), .groupe, .nu, CShort(.Selec), .nupha, CShort(.masquer))
                End With
            End If
        Next k
    End Sub
    ''' <summary>
    ''' Returns a covering property of nurev in v or t, chosen by the key k. It returns False only
    ''' for an unknown key. For a known key with an out-of-range index, it returns True and leaves v
    ''' at -2147484 and t empty.
    ''' </summary>
    Public Function ValPropRev(ByRef k As String, ByVal nurev As Byte, ByRef v As Single, ByRef t As String, Optional ByVal defaultPP As Single = 0) As Boolean
        ValPropRev = True
        v = -2147484 : t = ""
        Select Case k
            ' The index itself is returned with no range check.
            Case "REV_NUM", "NUM" : v = nurev
            Case "REV_NOM", "NOM" : If nurev < 0 Or nurev > NbRev Then Exit Function
                t = Trim(METAL.rev(nurev).nom)
            Case "REV_COULEUR", "COULEUR" : If nurev < 0 Or nurev > NbRev Then Exit Function
                t = COMMUN.Color_2_name(METAL.rev(nurev).Color) : v = METAL.rev(nurev).Color
            Case "REV_PRIX_M2", "PRIX_M2" : If nurev < 0 Or nurev > NbRev Then Exit Function
                v = METAL.rev(nurev).prix
            Case "REV_EP", "EP" : If nurev < 0 Or nurev > NbRev Then Exit Function
                v = METAL.rev(nurev).ep
            Case "REV_POIDS", "POIDS", "REV_POIDS_M2", "POIDS_M2"
                ' Index 0 gives defaultPP divided by 1000: defaultPP = 250 gives 0.25.
                If nurev = 0 Then
                    v = defaultPP : v = v / 1000
                ElseIf nurev < 0 Or nurev > NbRev Then
                    Exit Function
                Else
                    v = METAL.rev(nurev).PP
                End If
            Case Else : Return False
        End Select

    End Function

    ' mascage de Selections
    Public Sub setmsk(ByRef Nb As Short, ByRef cmn() As t_cmn, ByRef msk As Boolean, Optional ByVal Base0 As Boolean = False)
        ' Masking sets every entry in range, existing or not. Unmasking clears only existing
        ' entries. Base0 includes index 0.
        Dim i As Short
        Dim b As Short = IIf(Base0, 0, 1)

        For i = b To Nb
            With cmn(i)
                If .exist Or msk Then
                    .masquer = msk
                End If
            End With

        Next

    End Sub
    ''' <summary>
    ''' Same rule as the other setmsk, with a separate flag for each index. msk must reach index Nb.
    ''' </summary>
    Public Sub setmsk(ByRef Nb As Short, ByRef cmn() As t_cmn, ByRef msk() As Boolean, Optional ByVal Base0 As Boolean = False)
        Dim i As Short
        Dim b As Short = IIf(Base0, 0, 1)

        For i = b To Nb
            With cmn(i)
                If .exist Or msk(i) Then
                    .masquer = msk(i)
                End If
            End With
        Next

    End Sub

End Module
