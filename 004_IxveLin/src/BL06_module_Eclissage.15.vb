' Writes the splice results of every attachment into the UTI exchange file, loads and saves the
' splice's note options as keyword lines, prints short RTF reports, and searches for a plate
' section, plate length or bolt diameter that passes the checks. All of it works on the shared
' Eclisse state. The save routine reads the Eclisse fields as they stand. Each optimiser changes
' one input, reruns BL06_calcul and stops at the first candidate that passes. The save must run in
' this order: old blocks removed, metré tables computed, file opened for append, then one DON_ATT
' block per attachment, with the optional AFF_ATT block written while the file is still open.
' BL06_NoteLoad reads back the keyword lines BL06_NoteSave writes, matching on the first word of
' each line.
Partial Module BL06_module_Eclissage

#Region "Save UTI"
  Public Sub BL06_SaveUTI()
    Dim wi As Short, i As Short, j As Short
    Dim nAtt As Short, NbColNATT As Short, savUTI_NbColNBase As Short
    Dim wBloc As String, wid As String

    ' Nothing is written unless the UTI file already exists; this routine never creates it.
    If Not FichierExiste(ficlia, False) Then Exit Sub

    ' on enlève tous les blocs
    For wi = 1 To nbAtt
      ' Every attachment's old blocks are removed first, so the blocks appended below do not sit
      ' beside stale copies after repeated saves.
      delBlocUTI(ficlia, "???_ATT", ATT_info(wi).att_num)
    Next

    '----- on calcule TOUS les tableaux de métrés
    A06_Métré_LstBou()
    ' Both metré lists are computed for all attachments at once, before the file is opened, so the
    ' per-attachment ATT_Métré_*_SaveUTI calls below only write them.
    A06_Métré_LstSec()

    '-----calcul du bloc...
    savUTI_nufic = FreeFile()
    ' Append mode adds the new blocks at the end of the file. The handle stays in savUTI_nufic for
    ' BL06_SaveUTI_aff and the other writers until the single FileClose after the loop.
    FileOpen(savUTI_nufic, ficlia, OpenMode.Append, , , -1) ' si pb --> err redim 
    savUTI_NbColNBase = 3
    For i = 1 To nbAtt
      nAtt = ATT_info(i).att_num
      ' The 16 matches the sixteen fixed lines CAL1 to BOU_AIL_CDG, and each count term matches
      ' one of the four loops, so adding or removing a written line means changing this sum. For
      ' example, 2 web groups, 8 web bolts, 1 flange group and 4 flange bolts give 16+2+8+1+4+12 =
      ' 43.
      NbColNATT = 16 + Eclisse.BouAme_NbGrp + Eclisse.BouAme_Nb + _
        Eclisse.BouAil_NbGrp + Eclisse.BouAil_Nb + 4 * savUTI_NbColNBase
      ' Seven is the widest line written in this block: every GRP and RES line carries seven
      ' values.
      savUTI_NbColN = 7
      DecBlocUTI(savUTI_nufic, "DON_ATT", NbColNATT, savUTI_NbColN, 2, nAtt) ' ... println fait dans S/ prog
      ' The shared line counter starts again at 0 for each block.
      savUTI_nulin = 0

      wBloc = "CAL1" : wid = ""
      savUTI_WLin(wBloc, wid, Eclisse.DeformationGenante, Eclisse.Verif_MaxDistance, Eclisse.Filetage_NoCis, Eclisse.ProfilesCollisionTolerance)
      wBloc = "CAL2" : wid = ""
      savUTI_WLin(wBloc, wid, Eclisse.coef_frot, Eclisse.ClasseAttHR, Eclisse.NoTest_MaxEdgeX)

      wBloc = "FICBOU" : wid = Eclisse.BouFic
      savUTI_WLin(wBloc, wid, Eclisse.BouCls, Eclisse.RESBOU_Cls.sig)

      wBloc = "POU1" : wid = ""
      savUTI_WLin(wBloc, wid, Eclisse.jeu)
      wBloc = "PLA1" : wid = NomMateriau(Eclisse.PLA_numat)
      savUTI_WLin(wBloc, wid, Eclisse.PLa_pos, Eclisse.PLA_long_ini, Eclisse.PLa_long_cal)
      ' The identifier holds the coating name only when a coating index is set; an index of 0
      ' gives an empty identifier. PLE2 and PLI2 follow the same rule.
      wBloc = "PLA2" : wid = CStr(IIf(Eclisse.PLA_nurev > 0, rev(Eclisse.PLA_nurev).nom, ""))
      savUTI_WLin(wBloc, wid)
      wBloc = "PLE1" : wid = NomMateriau(Eclisse.PLe_numat)
      savUTI_WLin(wBloc, wid, Eclisse.PLe, Eclisse.PLe_long_ini, Eclisse.PLe_long_cal)
      wBloc = "PLE2" : wid = CStr(IIf(Eclisse.PLe_nurev > 0, rev(Eclisse.PLe_nurev).nom, ""))
      savUTI_WLin(wBloc, wid)
      wBloc = "PLI1" : wid = NomMateriau(Eclisse.PLi_numat)
      savUTI_WLin(wBloc, wid, Eclisse.PLi, Eclisse.PLi_long_ini, Eclisse.PLi_long_cal, Eclisse.PLI_x)
      wBloc = "PLI2" : wid = CStr(IIf(Eclisse.PLi_nurev > 0, rev(Eclisse.PLi_nurev).nom, ""))
      savUTI_WLin(wBloc, wid)

      wBloc = "BOU_AME1" : wid = ""
      savUTI_WLin(wBloc, wid, Eclisse.BouAme_Dia, Eclisse.BouAme_Jeu, Eclisse.BouAME_SymX, Eclisse.BouAme_NbGrp)
      wBloc = "BOU_AME2" : wid = ""
      savUTI_WLin(wBloc, wid, Eclisse.RESBOU_BouAme.DiaCle, Eclisse.RESBOU_BouAme.DiaRond, Eclisse.RESBOU_BouAme.DiaTrou, Eclisse.RESBOU_BouAme.surf)
      wBloc = "BOU_AME_CDG" : wid = ""
      savUTI_WLin(wBloc, wid, Eclisse.BouAme_Cal.cdg_x, Eclisse.BouAme_Cal.cdg_y)

      wBloc = "BOU_AIL1" : wid = ""
      savUTI_WLin(wBloc, wid, Eclisse.BouAil_Dia, Eclisse.BouAil_Jeu, Eclisse.BouAIL_SymX, Eclisse.BouAil_NbGrp)
      wBloc = "BOU_AIL2" : wid = ""
      savUTI_WLin(wBloc, wid, Eclisse.RESBOU_BouAil.DiaCle, Eclisse.RESBOU_BouAil.DiaRond, Eclisse.RESBOU_BouAil.DiaTrou, Eclisse.RESBOU_BouAil.surf)
      wBloc = "BOU_AIL_CDG" : wid = ""
      savUTI_WLin(wBloc, wid, Eclisse.BouAil_cal.cdg_x, Eclisse.BouAil_cal.cdg_y)

      ' A count of 0 writes no line, which keeps the block consistent with the count terms in
      ' NbColNATT.
      For j = 1 To Eclisse.BouAme_NbGrp
        wBloc = "BOU_AME_GRP" : wid = CStr(j)
        savUTI_WLin(wBloc, wid, Eclisse.BouAME(j).PosP0, Eclisse.BouAME(j).dX, Eclisse.BouAME(j).dy, Eclisse.BouAME(j).Nx, Eclisse.BouAME(j).ex, Eclisse.BouAME(j).Ny, Eclisse.BouAME(j).ey)
      Next
      For j = 1 To Eclisse.BouAme_Nb
        wBloc = "BOU_AME_RES" : wid = CStr(j)
        savUTI_WLin(wBloc, wid, Eclisse.BouAme_Lst(j).X, Eclisse.BouAme_Lst(j).Y, Eclisse.BouAme_Lst(j).nugrp, Eclisse.BouAme_Lst(j).tx, Eclisse.BouAme_Lst(j).pb_colli, Eclisse.BouAme_Lst(j).pb_pince, Eclisse.BouAme_Lst(j).pb_dist)
      Next

      For j = 1 To Eclisse.BouAil_NbGrp
        wBloc = "BOU_AIL_GRP" : wid = CStr(j)
        savUTI_WLin(wBloc, wid, Eclisse.BouAIL(j).PosP0, Eclisse.BouAIL(j).dX, Eclisse.BouAIL(j).dy, Eclisse.BouAIL(j).Nx, Eclisse.BouAIL(j).ex, Eclisse.BouAIL(j).Ny, Eclisse.BouAIL(j).ey)
      Next
      For j = 1 To Eclisse.BouAil_Nb
        wBloc = "BOU_AIL_RES" : wid = CStr(j)
        savUTI_WLin(wBloc, wid, Eclisse.BouAil_Lst(j).X, Eclisse.BouAil_Lst(j).Y, Eclisse.BouAil_Lst(j).nugrp, Eclisse.BouAil_Lst(j).tx, Eclisse.BouAil_Lst(j).pb_colli, Eclisse.BouAil_Lst(j).pb_pince, Eclisse.BouAil_Lst(j).pb_dist)
      Next

      ' The three plate sections go through savUTI_WSec rather than savUTI_WLin.
      wBloc = "PLA" : savUTI_WSec(wBloc, Eclisse.PLa_sec)
      wBloc = "PLE" : savUTI_WSec(wBloc, Eclisse.PLe_sec)
      wBloc = "PLI" : savUTI_WSec(wBloc, Eclisse.PLi_sec)
      ' The result line receives the working ratio, a pass flag that is True only when nberr is 0,
      ' and the error count.
      savUTIRES(e_JType.Splice1, nAtt, Eclisse.txtrv, Eclisse.nberr = 0, Eclisse.nberr)

      '----- on rajoute les points de la liste de bouchons
      ATT_Métré_LstBou_SaveUTI(nAtt)
      ATT_Métré_LstSec_SaveUTI(nAtt)

      ' The display block is written only when OptAffAtt(6).AutoSave is set. It has to be written
      ' here, while savUTI_nufic is still open.
      If OptAffAtt(6).AutoSave Then BL06_SaveUTI_aff(nAtt)

    Next i

    ' One close serves all attachments.
    FileClose(savUTI_nufic)

  End Sub

  ''' <summary>
  ''' affectation des variables et écriture du bloc d'options d'affichage dans la UTI
  ''' </summary>
  ''' <param name="attNUM"></param>
  Private Sub BL06_SaveUTI_aff(ByRef attNUM As Short)
    Dim NbColNATT As Short
    Dim wBloc As String

    ' 6*4+1 gives 25 declared lines. MISEPAGE and DIV are written here, and OptAffAtt_SaveUTI,
    ' called last, writes into the same open block.
    NbColNATT = 6 * 4 + 1
    savUTI_NbColN = 10
    ' This writes to savUTI_nufic, so it works only while BL06_SaveUTI has the file open.
    DecBlocUTI(savUTI_nufic, "AFF_ATT", NbColNATT, savUTI_NbColN, 2, attNUM)
    savUTI_nulin = 0

    wBloc = "MISEPAGE"
    ' The two skipped arguments leave their slots empty, which keeps PosDessus and PosCoupe in the
    ' fifth and sixth value positions.
    savUTI_WLin(wBloc, CStr(BL06_Vue_DxElevCoupe_ini), BL06_Vue_DyElevDessus_ini, , , BL06_Vue_PosDessus, BL06_Vue_PosCoupe)

    wBloc = "DIV"
    savUTI_WLin(wBloc, CStr(BL06_OptAff_Max_nu), BL06_OptAff_Max_BouAME_vec, BL06_OptAff_Max_BouAME_val, BL06_VueCoupe_DessinCongés, BL06_VuePersp_DessinCongés)

    OptAffAtt_SaveUTI()

  End Sub

#End Region


#Region "Save/Load Notes"

  Public Sub BL06_NoteLoad(ByRef f As String)

    Dim ligne As String
    Dim iw As Short
    Dim wNomFct As String, wNomVar As String
    Dim nbc As Short 'nombre de colone utile
    Dim col(30) As String 'tableau des colonnes
    Dim w_val(30) As Single 'tableau des valeurs
    Dim w  As Single
    Dim nufic As Short = FreeFile()


    ' Input mode requires that f already exists.
    FileOpen(nufic, f, OpenMode.Input)

    While Not EOF(nufic)
      ligne = LineInput(nufic) : ligne = Trim(ligne)
      iw = InStr(ligne, " ")
      If iw <> 0 Then wNomVar = Trim(Mid$(ligne, iw)) Else wNomVar = ""

      ' Each column goes through Val, so the keyword and any non-numeric text become 0. For
      ' example, "TAB_BOU.COL1 -1 0 -1 0" gives w_val(2)=-1, w_val(3)=0, w_val(4)=-1 and
      ' w_val(5)=0.
      DecompString(ligne, " ", 30, col, nbc, False)
      For iw = 1 To nbc
        w_val(iw) = CSng(Val(col(iw)))
      Next iw
      ' w is the first value after the keyword.
      w = w_val(2)

      wNomFct = col(1)
      Select Case wNomFct

        Case "TAB_BOU_AME"
          ' Any nonzero value, including the -1 that BL06_NoteSave writes for True, sets the flag.
          ED06_tabbou_AME = w <> 0
        Case "TAB_BOU_AIL"
          ED06_tabbou_AIL = w <> 0

        Case "TAB_BOU.COL1"
          ED06_tabbou_xy = (w <> 0)
          ED06_tabbou_pb = (w_val(3) <> 0)
          ED06_tabbou_grp = (w_val(4) <> 0)
          ED06_tabbou_Tmax = (w_val(5) <> 0)
        Case "TAB_BOU.COL2"
          ED06_tabbou_NuMax = (w <> 0)
          ED06_tabbou_dCDG = (w_val(3) <> 0)
          ED06_TabBou_VxNx = (w_val(4) <> 0)
          ED06_TabBou_VxMz = (w_val(5) <> 0)
        Case "TAB_BOU.COL3"
          ED06_TabBou_Vx = (w <> 0)
          ED06_TabBou_VyTy = (w_val(3) <> 0)
          ED06_TabBou_VyMz = (w_val(4) <> 0)
          ED06_TabBou_Vy = (w_val(5) <> 0)
        Case "TAB_BOU.COL4"
          ED06_TabBou_TxTrv = (w <> 0)

        Case "DETAIL_SIGMAX.PLA"
          ED06_DétailSigMax_PLA = w <> 0
        Case "DETAIL_SIGMAX.PLE"
          ED06_DétailSigMax_PLe = w <> 0
        Case "DETAIL_SIGMAX.PLI"
          ED06_DétailSigMax_PLi = w <> 0

        Case Else

          ' Unmatched lines are routed by prefix; a line with neither prefix is skipped without
          ' error.
          If wStrLeft(col(1), "EDCMN_") Then

            Note_Load_CMN(col, w_val)

          ElseIf wStrLeft(col(1), "ED.") Then

            ' on teste si c'est une note sur les options du module attache munie du préfixe "ED."
            Note_Load_ATTOPT(col, w_val, e_JType.Splice1)

          End If

      End Select

    End While

    FileClose(nufic)

  End Sub
  Public Sub BL06_NoteSave(ByRef f As String)

    Dim nufic As Short = FreeFile()
    ' Output mode replaces any previous content of f.
    FileOpen(nufic, f, OpenMode.Output)

    PrintLine(nufic, "TAB_BOU_AME " & CShort(ED06_tabbou_AME))
    PrintLine(nufic, "TAB_BOU_AIL " & CShort(ED06_tabbou_AIL))

    ' The value order on each COLn line must match the w, w_val(3), w_val(4), w_val(5) order read
    ' back in BL06_NoteLoad. Flags are written as numbers (-1/0), which its Val reads back.
    PrintLine(nufic, "TAB_BOU.COL1 " & CShort(ED06_tabbou_xy) & " " & CShort(ED06_tabbou_pb) & " " & CShort(ED06_tabbou_grp) & " " & CShort(ED06_tabbou_Tmax))
    PrintLine(nufic, "TAB_BOU.COL2 " & CShort(ED06_tabbou_NuMax) & " " & CShort(ED06_tabbou_dCDG) & " " & CShort(ED06_TabBou_VxNx) & " " & CShort(ED06_TabBou_VxMz))
    PrintLine(nufic, "TAB_BOU.COL3 " & CShort(ED06_TabBou_Vx) & " " & CShort(ED06_TabBou_VyTy) & " " & CShort(ED06_TabBou_VyMz) & " " & CShort(ED06_TabBou_Vy))
    PrintLine(nufic, "TAB_BOU.COL4 " & CShort(ED06_TabBou_TxTrv))

    PrintLine(nufic, "DETAIL_SIGMAX.PLA " & CShort(ED06_DétailSigMax_PLA))
    PrintLine(nufic, "DETAIL_SIGMAX.PLE " & CShort(ED06_DétailSigMax_PLe))
    PrintLine(nufic, "DETAIL_SIGMAX.PLI " & CShort(ED06_DétailSigMax_PLi))


    ' The splice's attachment options follow its own keyword lines.
    AttOptED_SaveNote(nufic, e_JType.Splice1)

    ' The page layout is appended only when EdSavMisePage is set.
    If EdSavMisePage Then SaveMisePage(nufic)

    FileClose(nufic)


  End Sub

#End Region

  ''' <summary>
  ''' Reads the splice's own lines (BL6) of a .BLG06 file, the ones BL06_OPTGRA_save writes.
  ''' </summary>
  Public Sub BL06_OPTGRA_Load(ByVal f As String)
    OPTGRA_Load(f, attTYP)
  End Sub

#Region "Ancien Report_RTF"

  Public Sub BL06_SimpleReport(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
    Dim nl As Short

    ' A ratio above 1 or at least one error selects the second imagex entry, followed by the error
    ' list. For example, txtrv = 1.02 with nberr = 0 prints that entry, and the loop then writes
    ' nothing.
    If Eclisse.txtrv > 1 Or Eclisse.nberr > 0 Then

      rtfPRINT(rtf, imagex(-8, 2), True, False, False)
      rtfSTL(rtf, 1)
      For nl = 1 To Eclisse.nberr
        rtfPRINT(rtf, Eclisse.lsterr(nl), True, False, False)
      Next
    Else
      rtfPRINT(rtf, imagex(-8, 1), True, False, False)
    End If

  End Sub

  Public Sub BL06_FullReport(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)

    ' The formatted working ratio comes first, then the same text as BL06_SimpleReport.
    rtfPRINT(rtf, "taux de travail=" & FormatTX(Eclisse.txtrv), True, False, False)
    rtfSTL(rtf, 1)

    BL06_SimpleReport(rtf)

  End Sub

#End Region

#Region "optimisations"

  Public Sub BL06_Optim_PLA_Sec()
    Dim wnuprf, wnugam, nl As Short
    Dim s As String, dval As Single

    ' A profile number of 0 means no section is set, so there is nothing to try.
    If Eclisse.PLa_sec.nuprf = 0 Then Exit Sub

    wnuprf = Eclisse.PLa_sec.nuprf
    ' The profile number packs family*101 + reference. For example, 507 gives family 507\101 = 5,
    ' and the candidates are 506, 507, ... up to 505+nref.
    wnugam = CShort(Math.Abs(Eclisse.PLa_sec.nuprf) \ 101)

    ' The first pass takes, in catalogue order, the first reference that passes every check (ratio
    ' ≤ 1 and no error).
    For nl = 1 To gam(wnugam).nref
      Eclisse.PLa_sec.nuprf = wnugam * 101 + nl

      s = "?" : dval = 0
      ' The section properties are reloaded from the new number before each calculation.
      profcar_metre(s, dval, Eclisse.PLa_sec.nuprf, Eclisse.PLa_sec.car, Eclisse.PLa_sec.pro, 0)

      BL06_calcul()
      If Eclisse.txtrv <= 1 And Eclisse.nberr = 0 Then Exit Sub
    Next

    ' The second pass settles for the first reference whose own plate ratio is ≤ 1, even if other
    ' checks still fail.
    For nl = 1 To gam(wnugam).nref
      Eclisse.PLa_sec.nuprf = wnugam * 101 + nl

      s = "?" : dval = 0
      profcar_metre(s, dval, Eclisse.PLa_sec.nuprf, Eclisse.PLa_sec.car, Eclisse.PLa_sec.pro, 0)
      BL06_calcul()
      If Eclisse.PLA_tx <= 1 Then Exit Sub
    Next

    ' When no candidate is kept, the original profile is restored and recalculated so that Eclisse
    ' again matches the user's input.
    Eclisse.PLa_sec.nuprf = wnuprf
    s = "?" : dval = 0
    profcar_metre(s, dval, Eclisse.PLa_sec.nuprf, Eclisse.PLa_sec.car, Eclisse.PLa_sec.pro, 0)

    BL06_calcul()

  End Sub

  Public Sub BL06_Optim_PLA_lng()
    Dim dl As Single

    dl = Eclisse.PLA_long_ini

    ' The lengths tried run from 0.05 up to 2 in steps of 0.05, about forty values, and the loop
    ' stops at the first that passes everything.
    Eclisse.PLA_long_ini = 0
    Do
      Eclisse.PLA_long_ini = Eclisse.PLA_long_ini + 0.05

      If Eclisse.PLA_long_ini > 2 Then Exit Do

      BL06_calcul()
      If Eclisse.txtrv <= 1 And Eclisse.nberr = 0 Then Exit Sub
    Loop

    ' The second sweep accepts a length as soon as PLA_tx alone is ≤ 1.
    Eclisse.PLA_long_ini = 0
    Do
      Eclisse.PLA_long_ini = Eclisse.PLA_long_ini + 0.05

      If Eclisse.PLA_long_ini > 2 Then Exit Do
      BL06_calcul()
      If Eclisse.PLA_tx <= 1 Then Exit Sub
    Loop

    ' The original length is restored and recalculated when neither sweep succeeds.
    Eclisse.PLA_long_ini = dl
    BL06_calcul()

  End Sub

  Public Sub BL06_Optim_DIA_ame()
    Dim nl As Short, nlRef As Short

    ' nlRef keeps the original diameter, not an index.
    nlRef = Eclisse.BouAme_Dia
    '----- si toutes les variables sont o.k, on se contente d'essayer des diamètres plus petit
    For nl = 1 To nbou
      ' Both passes walk the bolt catalogue bou(1..nbou) in stored order; this first pass stops at
      ' the first diameter that passes every check.
      Eclisse.BouAme_Dia = bou(nl).diabou
      BL06_calcul()
      If Eclisse.txtrv <= 1 And Eclisse.nberr = 0 Then Exit Sub
    Next

    '----- si non, on essaie des diamètres plus grand
    For nl = 1 To nbou
      Eclisse.BouAme_Dia = bou(nl).diabou
      BL06_calcul()
      ' The second pass accepts a diameter once the web bolts' own maximum ratio is ≤ 1.
      If Eclisse.BouAme_Cal.txMAX <= 1 Then Exit Sub
    Next

    ' The original diameter is restored and recalculated when no catalogue diameter is kept.
    Eclisse.BouAme_Dia = nlRef
    BL06_calcul()

  End Sub

  Public Sub BL06_Optim_DIA_aile()
    Dim nl As Short, nlRef As Short

    ' This mirrors BL06_Optim_DIA_ame, using the flange diameter and BouAil_cal.txMAX instead.
    nlRef = Eclisse.BouAil_Dia
    '----- si toutes les variables sont o.k, on se contente d'essayer des diamètres plus petit
    For nl = 1 To nbou
      Eclisse.BouAil_Dia = bou(nl).diabou
      BL06_calcul()
      If Eclisse.txtrv <= 1 And Eclisse.nberr = 0 Then Exit Sub
    Next

    '----- si non, on essaie des diamètres plus grand
    For nl = 1 To nbou
      Eclisse.BouAil_Dia = bou(nl).diabou
      BL06_calcul()
      If Eclisse.BouAil_cal.txMAX <= 1 Then Exit Sub
    Next

    ' The original diameter is restored and recalculated when no candidate succeeds.
    Eclisse.BouAil_Dia = nlRef
    BL06_calcul()

  End Sub

#End Region

End Module
