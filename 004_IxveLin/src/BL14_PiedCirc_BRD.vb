' Defines the data record for attachment type 14, a circular-tube column foot, and the module
' routines that read it from a .BLF14 text file, write it back, derive its working values, answer
' template codes and handle its display-option and note files. The values live in the shared
' PiedCirc_BRD instance: BL14_Data_Def fills defaults, the BL14_Load block readers fill the
' plate's _ini fields and the sub-records, and BL14_calcul copies the _ini fields into the working
' ones. BL14_Save, the bill of materials in A14_Métré_LstSec and BL14_TplCodes then read that
' instance. The save writes the same keyword blocks (PLA, TIG, POT, BCH, SML, each ended by FIN)
' that the load dispatches on.
Imports RTFENGINECOMLib
Imports VB = Microsoft.VisualBasic
Module BL14_PiedCirc_BRD

    '-----------------Definition de l'attache
    Const attTYP As Short = 14
    Const nprg As String = "ML_ATT14" 'nom de ce programme

    Dim OA As CMN_PTQ_ATT.t_OptAffAtt

    'Définition du type attache à la machine 14 (Pied tube circulaire base roulée double)
    '-----------------------------------------------------------------------
    Structure t_PiedCirc_BRD

        'Poteau h
        Dim POT As mdl_pieds.t_PiedPoteau

        'plaque d-e
        Dim PLA_numat_ini As Short
        ''' <summary>
        ''' Each _ini field keeps the value from the file or the defaults, and its partner without
        ''' _ini holds the value BL14_calcul derives; for material and coating, 0 in the _ini field
        ''' means "take the post's value".
        ''' </summary>
        Dim PLA_numat As Short
        Dim PLA_nurev_ini As Short
        Dim PLA_nurev As Short
        Dim PLA_d_ini As Single
        Dim PLA_d As Single
        Dim PLA_e_ini As Single
        Dim PLA_e As Single
        Dim PLA_tx As Single

        'tige
        Dim TIG As mdl_pieds.t_PiedTige

        'béche
        Dim BCH As mdl_pieds.t_PiedBeche

        'sémelle et cheville (voir béche)
        Dim SML_numat As Short 'materiau
        Dim SML_b As Single ' épaisseur absolument constante (et égale au extremité de la béche)

        'extra facultatif
        Dim txtrv As Single
        'erreurs
        Dim nberr As Short
        ''' <summary>
        ''' VBFixedArray(20) declares indices 0 to 20; nberr is the count that BL_SavBlkERR and
        ''' BL_Graph_LstErr are given alongside this list.
        ''' </summary>
        <VBFixedArray(20)> Dim lsterr() As String

        'Def des points dour PAD (et SIC? si cela peut servir un jour...)
        Dim MaxNb As Short 'nombre de maximum
        <VBFixedArray(20)> Dim MaxNfo() As BOLERO1.t_MaxNfo
        ''' <summary>
        ''' Indices run 0 to 20 by 0 to 6; MaxNb is passed with it to REA3D_MAX_TplCodes when a
        ''' MAXREA. code is resolved.
        ''' </summary>
        <VBFixedArray(20, 6)> Dim MaxEff(,) As Single 'Efforts aux max locaux
        'Liste des boulon/Liste des sections SANS LE STOCKER Dans la structure
        'Prototype génerique à mettre à jour avec la maj des attaches
        Sub setFrom(ByVal val As t_PiedCirc_BRD)
            ' Copies val into this instance; the plain fields and POT and BCH are copied by
            ' assignment, TIG through its own setFrom, and the arrays below are rebuilt.
            With val
                POT = .POT
                PLA_numat_ini = .PLA_numat_ini
                PLA_numat = .PLA_numat
                PLA_nurev_ini = .PLA_nurev_ini
                PLA_nurev = .PLA_nurev
                PLA_d_ini = .PLA_d_ini
                PLA_d = .PLA_d
                PLA_e_ini = .PLA_e_ini
                PLA_e = .PLA_e
                PLA_tx = .PLA_tx
                BCH = .BCH
                SML_numat = .SML_numat
                SML_b = .SML_b
                txtrv = .txtrv
                nberr = .nberr
                MaxNb = .MaxNb
                ' TIG is copied through its own setFrom rather than by assignment, so any deep
                ' copy it performs also applies here.
                TIG.setFrom(.TIG)

                ' ReDim creates new arrays sized from the source, and the loops then copy each
                ' element, so the two instances do not share array objects; this needs all three
                ' source arrays to be allocated, because UBound is taken of each.
                ReDim lsterr(UBound(.lsterr))
                ReDim MaxNfo(UBound(.MaxNfo))
                ReDim MaxEff(UBound(.MaxEff, 1), UBound(.MaxEff, 2))
                For i As Integer = 0 To UBound(.lsterr)
                    lsterr(i) = .lsterr(i)
                Next
                For i As Integer = 0 To UBound(.MaxNfo)
                    MaxNfo(i) = .MaxNfo(i)
                Next
                For i As Integer = 0 To UBound(.MaxEff, 1)
                    For j As Integer = 0 To UBound(.MaxEff, 2)
                        MaxEff(i, j) = .MaxEff(i, j)
                    Next
                Next
            End With
        End Sub
    End Structure


    ''' <summary>
    ''' Single module-wide instance that every routine below reads or writes; loading a file
    ''' overwrites it in place.
    ''' </summary>
    Public PiedCirc_BRD As t_PiedCirc_BRD


    ''' <summary>
    ''' Puts the record back to its defaults: the post, rod and shear-key sub-records through the
    ''' mdl_pieds routines for this joint type, the plate material to S235, the base material to the
    ''' foundation material, and the counters to zero.
    ''' </summary>
    Sub BL14_Data_Def()

        'Définition du type traité (pour avoir la liste des nom param dans ident.txt)
        mdl_pieds.POT_Data_Def(PiedCirc_BRD.POT, e_JType.Pied_TubeCirc_BRD)

        'Platine 1 (renfort)
        PiedCirc_BRD.PLA_numat_ini = numat_S235
        PiedCirc_BRD.PLA_nurev = 0
        PiedCirc_BRD.SML_numat = nuMatFondation
        PiedCirc_BRD.SML_b = 0

        mdl_pieds.TIG_Data_Def(PiedCirc_BRD.TIG, e_JType.Pied_TubeCirc_BRD)

        mdl_pieds.BCH_Data_Def(PiedCirc_BRD.BCH, e_JType.Pied_TubeCirc_BRD)

        PiedCirc_BRD.txtrv = 0
        PiedCirc_BRD.nberr = 0

    End Sub

    ''' <summary>
    ''' Resets the rates and the error count, then derives the working plate values from the _ini
    ''' fields; A14_Métré_LstSec and the PLA template codes read these working values, so this must
    ''' run before them.
    ''' </summary>
    Sub BL14_calcul()

        PiedCirc_BRD.txtrv = 0
        PiedCirc_BRD.nberr = 0

        PiedCirc_BRD.PLA_tx = 0
        PiedCirc_BRD.POT.tx = 0
        PiedCirc_BRD.BCH.tx = 0
        PiedCirc_BRD.TIG.tx = 0

        'materiaux et revetement par defaut
        PiedCirc_BRD.PLA_numat = PiedCirc_BRD.PLA_numat_ini : If PiedCirc_BRD.PLA_numat = 0 Then PiedCirc_BRD.PLA_numat = PiedCirc_BRD.POT.numat

        ' Example: with PLA_numat_ini = 0 and POT.numat = 5, PLA_numat becomes 5; with
        ' PLA_numat_ini = 7 it stays 7. The coating follows the same rule through POT.nurev.
        PiedCirc_BRD.PLA_nurev = PiedCirc_BRD.PLA_nurev_ini : If PiedCirc_BRD.PLA_nurev = 0 Then PiedCirc_BRD.PLA_nurev = PiedCirc_BRD.POT.nurev

        'dimensions de la plaque
        PiedCirc_BRD.PLA_d = PiedCirc_BRD.PLA_d_ini
        ' Diameter and thickness are taken over unchanged, with no range check.
        PiedCirc_BRD.PLA_e = PiedCirc_BRD.PLA_e_ini

    End Sub

    '*****************************************************************************************
    Sub BL14_Load(ByRef f As String, _
                  Optional ByRef SaveName_LastNames As Boolean = True, _
                  Optional ByRef NoLoad_All As Boolean = False, _
                  Optional ByRef Merge As Boolean = False)

        ' Reads a .BLF14 file into PiedCirc_BRD. When Merge is False the program data and defaults
        ' are reset first and the name is recorded afterwards; when it is True the blocks are read
        ' on top of the current data. Nothing happens if the file does not exist.
        If Not FichierExiste(f, True) Then Exit Sub

        Dim fcmb As String = ""
        Dim fbase As String = ""
        Dim fsuf As String = ""
        Dim w As String = ""
        Dim xtyp As String = ""
        Dim xdat As String = ""
        Dim lotx As Single
        Dim lastnu As Short
        Dim nlin As Short
        Dim nufic As Short

        'DIVERS UTILES
        If Not Merge Then
            ' Reset only on a fresh load, so that a merge keeps the blocks already in memory.
            BOLERO1.init_données_prog(True, False)
            If StrRight(f, ".BLF14") Then
                fic = f
            End If
            BL14_Data_Def()
        End If
        ' Set on every call, merge or not, so the shared routines called below treat the data as
        ' this joint type.
        ATT_typ = e_JType.Pied_TubeCirc_BRD

        'Init tableaux effort du modele
        ATT_nbbar = 1 : If nbAtt = 0 Then nbAtt = 1 'au chargement on s'attend à une attache
        'Ouverture

        SetCurrentCursor(Cursors.WaitCursor)
        ' The outer Finally restores the cursor even if opening or reading throws; the inner one
        ' closes the file.
        Try
        lastnu = 1
        nufic = CShort(FreeFile())

        FileOpen(nufic, f, OpenMode.Input)
        Try

        ' The first two lines are a header and the attachment title, read before the keyword loop
        ' starts.
        InputLine1(nufic, xtyp, xdat, lotx)
        Input(nufic, TitreAttache)

        ' n starts at 2 to count the two header lines; each block reader receives it ByRef and
        ' advances it for every line it consumes.
        Dim n As Short = 2
        Do While Not EOF(nufic)

            LectDecode(nufic, True, False)
            n = n + 1
            ' Select Case True runs the first case whose test holds, so the order matters: an
            ' apostrophe, a blank or a stray FIN at top level is skipped before any block keyword
            ' is checked.
            Select Case True
                Case StrLeft(xac(1), "'")
                ' ATT.NUM sets which attachment the following EFF1/REA and ATT. lines apply to; it
                ' stays at 1 until a file gives one.
                Case xac(1) = "ATT.NUM" : lastnu = xai(2)
                Case xac(1) = ""
                Case xac(1) = "FIN"
                Case xac(1) = "GEN" : LectGEN_gosub(nufic, n, w, NoLoad_All, lastnu)
                Case xac(1) = "PLA" : LectPLA_gosub(nufic, n)
                Case xac(1) = "TIG" : LectTIG_gosub(nufic, n)
                Case xac(1) = "POT" : LectPot_gosub(nufic, n)
                Case xac(1) = "BCH" : LectBCH_gosub(nufic, n)
                Case xac(1) = "SML" : LectSML_gosub(nufic, n)
                ' EFF1 and REA raise nbAtt through mini/maxi, but efforts are loaded only for 1 to
                ' 40; for example, after ATT.NUM 45, ATT_Load_eff is not called.
                Case xac(1) = "EFF1", xac(1) = "REA"
                    nbAtt = CShort(mini(maxi(lastnu, nbAtt), 40))
                    If 0 < lastnu And lastnu <= 40 Then ATT_Load_eff(lastnu, 1)
                ' With NoLoad_All the CMB and CBA blocks are skipped up to their FIN, so their
                ' lines never reach this dispatch as keywords.
                Case xac(1) = "CMB" : If Not NoLoad_All Then CBU_InputFile(nufic, nlin) Else PasserLignes_JusquA(nufic, "FIN")

                Case xac(1) = "CBA" : If Not NoLoad_All Then CmbAuto_InputFile(nufic) Else PasserLignes_JusquA(nufic, "FIN")

                Case Else
                    w = xac(1)
                    Select Case True
                        Case wStrLeft(w, "ATT.")
                            ATT_Load_INFO(w, lastnu) 'Noms texte dans chaque attache
                        Case Else

                    End Select
            End Select
        Loop

        ' The check on nbAtt and the report on nlin are done only on a fresh load; nlin starts at
        ' 0 and is passed only to CBU_InputFile, so the message depends on what that call leaves
        ' in it.
        If Not Merge Then
            'Vérif
            If nbAtt = 0 Then nbAtt = 1

            If nlin > 0 Then affmsg(-300, CStr(nlin))
        End If

        'FIN des LECTURES
        Finally
        ' Closes the file whether the loop ended at end of file or by an exception.
        FileClose(nufic)
        End Try

        ' Only a fresh load of a name ending in .BLF14 becomes the current file, enters the
        ' recent-files list and sets the window caption.
        If StrRight(f, ".BLF14") And Not Merge Then
            fic = f
            'constitue les précedents fichier (8 precedents)
            DecompNomFic(f, fcmb, fbase, ficref, fsuf)
            If MnuDer_FicBLF Then
                saveder(f)
                maincaption(f)
                If (fcmb <> "A:") And (fcmb <> "B:") And Not StrLeft(UCase(f), UCase(dSTANDARD)) Then
                    disc = fcmb & fbase : savDisc("")
                End If
            End If
            If OptAffAtt(14).AutoLoad Then
                ' The options name is StrDelRight(f, 5) followed by BLG14, so for a name ending in
                ' .BLF14 this points to the .BLG14 file beside it; it is loaded only if present.
                w = StrDelRight(f, 5) & "BLG14"
                If FichierExiste(w) Then BL14_OPTGRA_Load(w)
            End If
        End If
        Finally
        SetCurrentCursor(Cursors.Default)
        End Try

    End Sub '*****************************************************************************************

    ''' <summary>
    ''' Reads the GEN block up to FIN: ATT. keys go to the current attachment number, and any other
    ''' key goes to the loader shared by all joint types.
    ''' </summary>
    Private Sub LectGEN_gosub(ByRef nufic As Short, ByRef nlf As Short, ByRef w As String, ByRef NoLoad_All As Boolean, ByRef nuatt As Short)

        Do While Not EOF(nufic)
            LectDecode(nufic, True, False)
            nlf = CShort(nlf + 1)
            Select Case True
                Case StrLeft(xac(1), "'")
                Case xac(1) = "" ' zone en debut de ligne
                Case xac(1) = "FIN" : Exit Do
                Case Else

                    w = xac(1)
                    Select Case True
                        Case wStrLeft(w, "ATT.")
                            ATT_Load_INFO(w, nuatt)
                        Case Else : BL_LoadGen_Cmn(NoLoad_All, e_JType.Pied_TubeCirc_BRD)
                    End Select
            End Select
        Loop

    End Sub

    ''' <summary>
    ''' Reads the plate block into the _ini fields only; the working values appear after
    ''' BL14_calcul. Keys it does not know are ignored.
    ''' </summary>
    Private Sub LectPLA_gosub(ByRef nufic As Short, ByRef nlf As Short)

        Do While Not EOF(nufic)
            LectDecode(nufic, True, False)
            nlf = nlf + 1
            Select Case True
                Case StrLeft(xac(1), "'")
                Case xac(1) = "" ' zone en debut de ligne
                ' The material name is turned into a number by NuMaterio, and the coating name by
                ' REV_Name2nu on the next line.
                Case xac(1) = "MAT" : PiedCirc_BRD.PLA_numat_ini = NuMaterio(xac(2), True, -2147484)
                Case xac(1) = "REV" : PiedCirc_BRD.PLA_nurev_ini = REV_Name2nu(xac(2), True)
                Case xac(1) = "D" : PiedCirc_BRD.PLA_d_ini = xad(2)
                Case xac(1) = "E" : PiedCirc_BRD.PLA_e_ini = xad(2)
                Case xac(1) = "FIN" : Exit Do
                Case Else
            End Select
        Loop

    End Sub

    ''' <summary>
    ''' The TIG, POT and BCH readers all work the same way: only keys with their prefix are passed
    ''' to the sub-record's loader, and FIN or end of file ends the block.
    ''' </summary>
    Private Sub LectTIG_gosub(ByRef nufic As Short, ByRef nlf As Short)

        Do While Not EOF(nufic)
            LectDecode(nufic, True, False)
            nlf = CShort(nlf + 1)
            Select Case True
                Case StrLeft(xac(1), "'")
                    'ects info sur le code texte pour la description de l'attache
                Case wStrLeft(xac(1), "TIG.")
                    TIG_Load(PiedCirc_BRD.TIG)

                Case xac(1) = "" ' zone en debut de ligne
                Case xac(1) = "FIN" : Exit Do
                Case Else
            End Select
        Loop
    End Sub

    Private Sub LectPot_gosub(ByRef nufic As Short, ByRef nlf As Short)

        Do While Not EOF(nufic)
            LectDecode(nufic, True, False)
            nlf = CShort(nlf + 1)
            Select Case True
                Case StrLeft(xac(1), "'")
                    'ects info sur le code texte pour la description de l'attache
                Case wStrLeft(xac(1), "POT.")
                    mdl_pieds.POT_Load(PiedCirc_BRD.POT)

                Case xac(1) = "" ' zone en debut de ligne
                Case xac(1) = "FIN" : Exit Do
                Case Else
            End Select
        Loop

    End Sub

    Private Sub LectBCH_gosub(ByRef nufic As Short, ByRef nlf As Short)

        Do While Not EOF(nufic)
            LectDecode(nufic, True, False)
            nlf = CShort(nlf + 1)
            Select Case True
                Case StrLeft(xac(1), "'")
                    'ects info sur le code texte pour la description de l'attache
                Case wStrLeft(xac(1), "BCH.")
                    BCH_Load(PiedCirc_BRD.BCH)

                Case xac(1) = "" ' zone en debut de ligne
                Case xac(1) = "FIN" : Exit Do
                Case Else
            End Select
        Loop

    End Sub

    ''' <summary>
    ''' Unlike the plate, the base material and thickness are stored directly, with no _ini copy, so
    ''' BL14_calcul does not change them.
    ''' </summary>
    Private Sub LectSML_gosub(ByRef nufic As Short, ByRef nlf As Short)

        Do While Not EOF(nufic)
            LectDecode(nufic, True, False)
            nlf = nlf + 1
            Select Case True
                Case StrLeft(xac(1), "'")
                    'ects info sur le code texte pour la description de l'attache
                Case xac(1) = "" ' zone en debut de ligne
                Case xac(1) = "MAT" : PiedCirc_BRD.SML_numat = NuMaterio(xac(2), True, -2147484)
                Case xac(1) = "B" : PiedCirc_BRD.SML_b = xas(2)
                Case xac(1) = "FIN" : Exit Do
                Case Else
            End Select
        Loop


    End Sub

    '*****************************************************************************************
    Sub BL14_Save(ByRef fx As String)

        ' Writes the whole record to fx in the block layout that BL14_Load reads back;
        ' ATT_Save_Deb opens the file on nusav and supplies Save_Struct and DoNotSave_Métré, which
        ' choose which blocks follow.
        Dim Save_Struct As Boolean
        Dim nat As Short
        Dim DoNotSave_Métré As Boolean

        ATT_Save_Deb(fx, e_JType.Pied_TubeCirc_BRD, Save_Struct, nusav, DoNotSave_Métré, False)

        PrintLine(nusav, "  BETON " & NomMateriau(PiedCirc_BRD.SML_numat))

        ' Rate, error count and rule lines are written with a leading apostrophe, which the
        ' readers' first case passes over, so they are kept for reading but ignored on reload.
        If sys(20) = 1 And Not DoNotSave_Métré Then
            BL_Save_taux(nusav, PiedCirc_BRD.txtrv, "")
            PrintLine(nusav, "   'NBERR " & CStr(PiedCirc_BRD.nberr))
            PrintLine(nusav, "   'REGLE CM66")

            If PiedCirc_BRD.nberr > 0 Then BL_SavBlkERR(nusav, PiedCirc_BRD.nberr, PiedCirc_BRD.lsterr)
        End If

        PrintLine(nusav, "FIN")

        '******************************************Partie Structure 
        If Save_Struct Then
            '→° Def à mettre dans chaques sauvegarde spécifique
            '1)Bloc Structure

            '2)-a)Bloc POT
            PrintLine(nusav, "POT")
            ' The POT block and the per-attachment reactions are written only when Save_Struct is
            ' set, so a file saved without it reloads with the post values from BL14_Data_Def.
            POT_Save(nusav, PiedCirc_BRD.POT)
            PrintLine(nusav, "FIN")

            '→°Bloc Attache(s) (:avec son Code Cmb,ses Efforts,ses Reacts)
            For nat = 1 To nbAtt
                ' Each attachment gets an ATT.NUM line before its reactions, which on load sets
                ' which attachment the following REA lines apply to.
                PrintLine(nusav, "") : PrintLine(nusav, "  ATT.NUM " & CStr(nat))
                ATT_Save_Rea3D(nusav, nat)
                PrintLine(nusav, "")
            Next nat
        End If

        'Partie Commune
        PrintLine(nusav, "")

        '2)-b)Bloc PLA
        PrintLine(nusav, "PLA")
        ' MAT and REV are written only when set, so an unset value stays 0 on reload and
        ' BL14_calcul goes on taking the post's material or coating.
        If PiedCirc_BRD.PLA_numat_ini > 0 Then PrintLine(nusav, "  MAT " & NomMateriau(PiedCirc_BRD.PLA_numat_ini))
        If PiedCirc_BRD.PLA_nurev_ini > 0 Then PrintLine(nusav, "  REV " & rev(PiedCirc_BRD.PLA_nurev_ini).nom)
        PrintLine(nusav, "  D " & ChgComma(CStr(PiedCirc_BRD.PLA_d_ini), CStr(PiedCirc_BRD.PLA_d)))
        PrintLine(nusav, "  E " & ChgComma(CStr(PiedCirc_BRD.PLA_e_ini), CStr(PiedCirc_BRD.PLA_e)))
        ' Written as a comment line, so it is not read back on load.
        PrintLine(nusav, "  'PLA.TX " & ChgComma(CStr(PiedCirc_BRD.PLA_tx)))

        PrintLine(nusav, "FIN") : PrintLine(nusav, "")

        'TIG+BCH réécrit dans platine

        'TIG 
        PrintLine(nusav, "TIG")
        ' TIG and BCH are always written, unlike POT, each ended by FIN as their block readers
        ' expect.
        TIG_save(nusav, PiedCirc_BRD.TIG)
        PrintLine(nusav, "FIN") : PrintLine(nusav, "")

        'BCH (sur plaque)
        PrintLine(nusav, "BCH")
        BCH_save(nusav, PiedCirc_BRD.BCH)
        PrintLine(nusav, "FIN") : PrintLine(nusav, "")

        'SML (dalle pour horizontale) béton
        PrintLine(nusav, "SML")
        PrintLine(nusav, "  MAT " & NomMateriau(PiedCirc_BRD.SML_numat))
        PrintLine(nusav, "  B   " & CStr(PiedCirc_BRD.SML_b))
        PrintLine(nusav, "FIN")

        'Edition du métré pour performance
        '******************************************Partie Fabrication Cmb
        If Save_Struct Then
            'ancienne methode issu du cmbcalc
            CBU_PrintFile(nusav, True)

            'nouvelle methode issu du cmbplus
            CmbAuto_PrintFile(nusav)
        End If

        ' The bill of materials is rebuilt just before it is written; it uses the working plate
        ' values, so these must be current.
        If Not DoNotSave_Métré Then
            A14_Métré_LstBou()
            ATT_Métré_LstBou_SaveBLF(nusav)

            A14_Métré_LstSec()
            ATT_Métré_LstSec_SaveBLF(nusav)
        End If
        ' nusav is closed here, so everything written for this attachment has to come before this
        ' point.
        FileClose(nusav)

        affmsg(-17, fx) 'Message Sauvegarde réussie
        ' The post-save hook runs only for a save that included the structure blocks.
        If Save_Struct = True Then OnSaveBLF(fx)

    End Sub

    Sub A14_Métré_LstBou()

    End Sub

    ''' <summary>
    ''' Clears the section list and adds one entry for the plate, built from its working thickness
    ''' and diameter.
    ''' </summary>
    Sub A14_Métré_LstSec()

        ATT_Métré_LstSec_ini()

        'Plaque
        Dim s As METAL.t_section = UTI_pl2sec(PiedCirc_BRD.PLA_e, PiedCirc_BRD.PLA_d)
        ' The plate is added with its working material, coating and diameter as length, and the
        ' constants 2 and 0.001 as given.
        ATT_Métré_LstSec_add(s, PiedCirc_BRD.PLA_numat, PiedCirc_BRD.PLA_nurev, PiedCirc_BRD.PLA_d, 2, 0.001)

    End Sub
    '*******************************Redessin de l'attache***************************
    '********************************************************************************
    Sub BL14_graph(ByRef qtyp As GRAPH.e_Periph_graph, _
                   Optional ByRef qfic As String = "")

        ' Only copies the type-14 display options into OA; nothing is drawn here.
        OA = CMN_PTQ_ATT.OptAffAtt(14)


    End Sub


    Sub BL14_Graph_LstErr()
        'appelé par le redess

        BL_Graph_LstErr(PiedCirc_BRD.nberr, PiedCirc_BRD.lsterr, CMN_PTQ_ATT.OptAffAtt(14).Aff_NbErr)

    End Sub


    '*******************************Edition des RTF*********************************
    '*******************************************************************************


    Sub BL14_Ed(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)


    End Sub

    '*******************************Creation des fichiers NOTA************************
    Sub BL14_Graph_Notas()
        ' The arrays hold indices 0 to 100; BL_G_Notas receives whatever count and lines
        ' BL14_Lin_Notas leaves in them.
        Dim flags(100) As Short
        Dim Lin(100) As String
        Dim nlin As Short
        BL14_Lin_Notas(nlin, Lin, flags)
        BL_G_Notas(nlin, Lin, flags)
    End Sub

    Private Sub BL14_Lin_Notas(ByRef nlin As Short, ByRef Lin() As String, ByRef flags() As Short)

    End Sub

    '*******************************Traitement des limites**************************
    '*******************************************************************************

    Sub BL14_limstr(ByRef Xmin As Single, _
                    ByRef Xmax As Single, _
                    ByRef Ymin As Single, _
                    ByRef Ymax As Single)

    End Sub

    ''' <summary>
    ''' Loads the display options shared by this joint type through the common routine.
    ''' </summary>
    Sub BL14_Load_Cfg()

        BL_GRAPH.OptAffAtt_Gcfg(e_JType.Pied_TubeCirc_BRD)

    End Sub

    ''' <summary>
    ''' Turns a template code into text. Codes with a POT., TIG., BCH., OPT.AFF_ or MAXREA. prefix
    ''' go to their own resolvers, and PLA. and SML. are answered here from the working values.
    ''' </summary>
    Function BL14_TplCodes(ByRef c As String) As String

        ' The result defaults to the code itself, so any code that matches no case comes back
        ' unchanged.
        BL14_TplCodes = c
        Select Case True
            Case wStrLeft(c, "POT.")
                BL14_TplCodes = mdl_pieds.POT_TplCodes(c, PiedCirc_BRD.POT)
            Case wStrLeft(c, "PLA.")
                ' After the prefix test the inner cases compare c with bare keys such as D or MAT;
                ' E and T both give the thickness.
                Select Case c
                    Case "D" : BL14_TplCodes = valDIM(PiedCirc_BRD.PLA_d)
                    Case "E", "T" : BL14_TplCodes = valDIM(PiedCirc_BRD.PLA_e)
                    Case "TX" : BL14_TplCodes = valDIM(PiedCirc_BRD.PLA_tx)
                    Case "MAT" : BL14_TplCodes = NomMateriau(PiedCirc_BRD.PLA_numat)
                    Case Else : If wStrLeft(c, "MAT.") Then BL14_TplCodes = METAL.TplCode_Mat(c, PiedCirc_BRD.PLA_numat)
                End Select

            Case wStrLeft(c, "SML.")
                ' For SML. codes the MAT. test comes first, and only if it fails are the bare keys
                ' MAT and B tried.
                If wStrLeft(c, "MAT.") Then
                    BL14_TplCodes = METAL.TplCode_Mat(c, PiedCirc_BRD.SML_numat)
                Else
                    Select Case c
                        Case "MAT" : BL14_TplCodes = NomMateriau(PiedCirc_BRD.SML_numat)
                        Case "B" : BL14_TplCodes = valDIM(PiedCirc_BRD.SML_b)
                    End Select
                End If


            Case wStrLeft(c, "TIG.") : BL14_TplCodes = TIG_TplCodes(c, PiedCirc_BRD.TIG)

            Case wStrLeft(c, "BCH.") : BL14_TplCodes = BCH_TplCodes(c, PiedCirc_BRD.BCH)

                'Cas particulier au type
            Case wStrLeft(c, "OPT.AFF_") : BL14_TplCodes = BL_GRAPH.OptAffAtt_TplCodes(c)
            ' The maxima count and array are passed together, so the resolver gets MaxEff together
            ' with the MaxNb count.
            Case wStrLeft(c, "MAXREA.") : BL14_TplCodes = mdl_pieds.REA3D_MAX_TplCodes(c, PiedCirc_BRD.MaxNb, PiedCirc_BRD.MaxEff)
            Case Else
                Select Case c
                    ' TIG_N always gives 4, whatever the rod data holds.
                    Case "TIG_N" : BL14_TplCodes = CStr(4)
                    Case "TITRE_STRUCTURE" : BL14_TplCodes = TitreStructure
                    Case "TITRE_ATTACHE" : BL14_TplCodes = TitreAttache
                    Case "NBERR" : BL14_TplCodes = CStr(PiedCirc_BRD.nberr)
                    Case "TXTRV" : BL14_TplCodes = FormatTX(PiedCirc_BRD.txtrv)
                End Select
        End Select

    End Function
    ''' <summary>
    ''' Reads a display-options file line by line, giving DIV and PEN lines to their loaders and
    ''' unknown keys to the common loader, then records the name and redraws if testaff was set.
    ''' </summary>
    Sub BL14_OPTGRA_Load(ByVal f As String)

        If Not FichierExiste(f) Then
            ' A bare name with no drive colon or backslash is looked for in dSTANDARD first and
            ' otherwise taken from dprg; a name with a path is not changed.
            If InStr(f, ":") = 0 And InStr(f, "\") = 0 Then
                If FichierExiste(dSTANDARD & f) Then
                    f = dSTANDARD & f
                Else
                    f = dprg & f
                End If
            End If
        End If
        ' If the name still cannot be found, a message is shown and nothing is read.
        If Not FichierExiste(f) Then affmsg(-19, f) : Exit Sub

        Dim lin As String

        Dim testaff As Boolean
        Dim nuf As Short = CShort(FreeFile())

        FileOpen(nuf, f, OpenMode.Input)

        Do While Not EOF(nuf)

            lin = LineInput(nuf)
            remplace(lin, ",", ".")
            lin = Trim(lin)
            ' Comma decimals are turned into points before splitting; lines that are empty or
            ' start with an apostrophe are skipped.
            If Not StrLeft(lin, "'") And lin > "" Then
                DecompLineInput(lin, " ")
                ' A key ending in * has the * dropped and each * in the second token turned into a
                ' space, so that value can carry spaces.
                If StrRight(xac(1), "*") Then
                    remplace(xac(2), "*", " ")
                    xac(1) = Left(xac(1), Len(xac(1)) - 1)
                End If
                xac(1) = UCase(xac(1))

                Select Case xac(1)
                    Case "DIV" : BL_GRAPH.OPTGRA_Load_LineDiv(testaff)
                    Case "PEN" : BL_GRAPH.OPTGRA_Load_LinePen()
                    ' PLAT with anything but COT goes straight to the next line, and ELEV and PERS
                    ' lines do nothing, so none of them reach the common loader.
                    Case "PLAT" : If xac(2) = "COT" Then
                        Else : Continue Do
                        End If
                    Case "ELEV" : If xac(2) = "COT" Then
                        End If
                    Case "PERS" : If xac(2) = "COT" Then
                        End If
                    Case Else : BL_GRAPH.OPTGRA_Load_Cmn(e_JType.Pied_TubeCirc_BRD)
                End Select
            End If
        Loop

        'Sauvegarde du fichier dans modele des option et cfg utilisés 
        OptAff_FileName = f
        'constitue les précedents fichier 
        If MnuDer_FicAFF Then saveder(f)

        ' testaff is passed only to OPTGRA_Load_LineDiv, so only a DIV line can set it; it then
        ' leads to a redraw and a zoom reset while the file is still open.
        If testaff Then 'paramétres modifiés (existe fichier temporaire .ptq, .fcm)

            'Redessin demandé
            '*Attache je privilégie automatique mais temporaire)
            '***Carac saufedition temporaire
            BL_GRAPH.redess()

            GRAPH.ZoomInit(False)
        End If
        FileClose(nuf)


    End Sub

    ''' <summary>
    ''' Creates or overwrites f and writes the options shared by this joint type through the common
    ''' routine.
    ''' </summary>
    Sub BL14_OPTGRA_save(ByRef f As String)

        Dim nuf As Short = CShort(FreeFile())
        FileOpen(nuf, f, OpenMode.Output)

        BL_GRAPH.OPTGRA_Save_Cmn(nuf, e_JType.Pied_TubeCirc_BRD, "")

        FileClose(nuf)

    End Sub


    '*******************************************************************************
    'Lecture des notes dans le fichier.blf BLP ??? externe
    '*******************************************************************************
    Public Sub BL14_NoteLoad(ByRef f As String)

        Dim lin As String, i As Short, w As String
        Dim nv As Short
        Dim S(30) As String, ns As Short, nuf As Short
        Dim vS(30) As Single
        Dim vx As Single

        'OUVERTURE DU FICHIER BLF.NOT
        nuf = CShort(FreeFile())
        ' Each line is trimmed and split on spaces into at most 30 tokens, with a numeric copy in
        ' vS through Val, so a token that is not a number gives 0.
        FileOpen(nuf, f, OpenMode.Input)
        Do While Not EOF(nuf)
            lin = LineInput(nuf)
            lin = Trim(lin)
            i = CShort(InStr(lin, " "))
            If i Then
                w = Trim(Mid(lin, i))
            Else
                w = ""
            End If
            DecompString(lin, " ", 30, S, ns, False)
            For i = 1 To ns : vS(i) = CSng(Val(S(i))) : Next i
            vx = vS(2)

            ' RES lines are ignored; EDCMN_ keys go to the common note loader and ED. keys to the
            ' joint-type loader, and any other line is skipped.
            Select Case S(1)
                Case "RES"
                Case Else
                    If wStrLeft(S(1), "EDCMN_") Then
                        Note_Load_CMN(S, vS)
                    ElseIf wStrLeft(S(1), "ED.") Then
                        Note_Load_ATTOPT(S, vS, e_JType.Pied_TubeCirc_BRD)
                    End If
            End Select

        Loop
        'FERMETURE DU FICHIER DE NOTES
        FileClose(nuf)

    End Sub

    '*******************************************************************************
    Public Sub BL14_NoteSave(ByRef f As String)

        ' Creates or overwrites f with this joint type's note options, followed by the page layout
        ' when EdSavMisePage is set.
        Dim nuf As Short

        'OUVERTURE DU FICHIER BLF.EDT
        nuf = CShort(FreeFile())
        FileOpen(nuf, f, OpenMode.Output)

        'ECRITURE DES NOTES DANS LE FICHIER LFN
        AttOptED_SaveNote(nuf, e_JType.Pied_TubeCirc_BRD)

        If EdSavMisePage Then SaveMisePage(nuf)

        'FERMETURE DU FICHIER LFN
        FileClose(nuf)

    End Sub


End Module
