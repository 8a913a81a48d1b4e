' Reads one type's display options from the configuration into OptAffAtt, and builds dimension
' chains along the reference lines lp. OptAffAtt_Gcfg fills one OptAffAtt entry, copies the
' perspective angles into g3d, then calls AttOptED_Gcfg. OptAffAtt_TplCodes later answers template
' codes from the entry of the current ATT_typ. Each Cot* routine reads a signed position from a
' t_OptAffGOUSSET record, turns it into a line index and a distance multiple through posCOTx or
' poscoty, collects points in order, and hands them to tracerLPx to draw. Several of them write
' back through ByRef arguments (posCOT, nPc, i, nbPcota, Pcota), so the caller's variables change.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Module BL_GRAPH

    ''' <summary>
    ''' Fills OptAffAtt(nutyp) from the section "ML_ATT" followed by the type number padded to two
    ''' digits, so nutyp 3 reads section "ML_ATT03". Most keys carry the prefix "OptAff_".
    ''' </summary>
    Sub OptAffAtt_Gcfg(ByRef nutyp As e_JType)
        Dim NomSection As String
        Dim Cle, Pref As String
        '
        NomSection = "ML_ATT" & VB6.Format(nutyp, "00")
        Pref = "OptAff_"
        '
        With OptAffAtt(nutyp)
            ' Any nonzero stored integer reads as True, so -1 and 1 both enable the option; an
            ' absent key falls back to 0 and gives False.
            .AutoVerif = 0 <> GCfgInt(NomSection, "AutoVerif", 0)
            .AutoAff = 0 <> GCfgInt(NomSection, "AutoAff", 0)
            '
            .Elev_Bou1TXT = GCfgStr(NomSection, Pref & "ELEV.BOU1TXT", "", False)
            .Elev_Bou2TXT = GCfgStr(NomSection, Pref & "ELEV.BOU2TXT", "", False)
            .Plat_Bou1TXT = GCfgStr(NomSection, Pref & "PLAT.BOU1TXT", "", False)
            .Plat_Bou2TXT = GCfgStr(NomSection, Pref & "PLAT.BOU2TXT", "", False)
            '
            .AutoLoad = 0 <> GCfgInt(NomSection, Pref & "AutoLoad", -1) 'attention r depart
            .AutoSave = 0 <> GCfgInt(NomSection, Pref & "AutoSave", -1)
            With OptAffAtt(nutyp)
                Cle = Pref & "AXES"
                ' DecompCfgStr parses the key's value, or the given default, and the tokens are
                ' read back by position through xai, xas and xad. Each block reads them right
                ' after its own call, before the next DecompCfgStr call.
                DecompCfgStr(Cle, "-1", False, NomSection)
                .Axe = 0 <> xai(1)
            End With
            With OptAffAtt(nutyp)
                Cle = Pref & "WELDS"
                DecompCfgStr(Cle, "", False, NomSection)
                .Gen_Wld = 0 <> xai(1)
            End With
            '
            With OptAffAtt(nutyp)
                Cle = Pref & "NOTAS"
                ' The default "-1 10" turns notas on with a spacing of 10.
                DecompCfgStr(Cle, "-1 10", False, NomSection)
                .notas = 0 <> xai(1)
                .Notas_Interligne = xas(2)
                ' A zero or negative stored spacing falls back to 10.
                If .Notas_Interligne <= 0 Then .Notas_Interligne = 10
            End With

            With OptAffAtt(nutyp)
                Cle = Pref & "ELEV.WELDS"
                DecompCfgStr(Cle, "", False, NomSection)
                .Elev_WldP = 0 <> xai(1)
                .Elev_WldS = 0 <> xai(2)
            End With

            With OptAffAtt(nutyp)
                Cle = Pref & "PLAT.WELDS"
                DecompCfgStr(Cle, "", False, NomSection)
                .Plat_WldP = 0 <> xai(1)
                .Plat_WldS = 0 <> xai(2)
            End With

            With OptAffAtt(nutyp)
                Cle = Pref & "PERS.WELDS"
                DecompCfgStr(Cle, "", False, NomSection)
                .Pers_WldP = 0 <> xai(1)
                .Pers_WldS = 0 <> xai(2)
            End With

            '
            .Plat_WLD2TXT = GCfgStr(NomSection, Pref & "PLAT.WELD_S.TEXT", "", False)
            .Plat_WLD1TXT = GCfgStr(NomSection, Pref & "PLAT.WELD_P.TEXT", "", False)
            .Elev_WLD2TXT = GCfgStr(NomSection, Pref & "ELEV.WELD_S.TEXT", "", False)
            .Elev_WLD1TXT = GCfgStr(NomSection, Pref & "ELEV.WELD_P.TEXT", "", False)
            .Pers_WLD2TXT = GCfgStr(NomSection, Pref & "PERS.WELD_S.TEXT", "", False)
            .Pers_WLD1TXT = GCfgStr(NomSection, Pref & "PERS.WELD_P.TEXT", "", False)
            '
            With OptAffAtt(nutyp)
                Cle = Pref & "COTA"
                DecompCfgStr(Cle, "-1", False, NomSection)
                .AffCota = 0 <> xai(1)
                .Cota_Csize = xad(2)
                ' A non-positive size becomes 1. LngCotaCourt is kept as read and is later passed
                ' to GNewCotation in tracerLPx.
                If .Cota_Csize <= 0 Then .Cota_Csize = 1
                .LngCotaCourt = xad(3)
            End With
            With OptAffAtt(nutyp)
                Cle = Pref & "NBERR"
                ' The default is the number 5, converted to text under Option Strict Off, so an
                ' absent key gives Aff_NbErr = 5.
                DecompCfgStr(Cle, 5, False, NomSection)
                .Aff_NbErr = xai(1)
            End With
            With OptAffAtt(nutyp)
                .TitreDessin = GCfgStr(NomSection, Pref & "TITRE", "", False)
                ' A stored "*" stands for an empty title.
                If .TitreDessin = "*" Then .TitreDessin = ""
            End With
            With OptAffAtt(nutyp)
                Cle = Pref & "DESSIN"
                ' OptAffAtt_TplCodes returns ModeDessin for PERSP and 1 - ModeDessin for ELEV, so
                ' the two codes are complementary only when ModeDessin is 0 or 1.
                DecompCfgStr(Cle, "0", False, NomSection)
                .ModeDessin = xai(1)
            End With

            With OptAffAtt(nutyp)
                Cle = Pref & "ELEV.AXE"
                DecompCfgStr(Cle, "", False, NomSection)
                .Elev_Axe_P = 0 <> xai(1)
                .Elev_Epure = 0 <> xai(2)
                .Elev_TraitCoupe = 0 <> xai(3)
                .Elev_Axe_S = 0 <> xai(4)
            End With
            ' GCfgLstBln splits the list key into the two hidden-line flags, which are written
            ' through the ByRef fields.
            GCfgLstBln(NomSection, Pref & "ELEV.LCACH", "", .ElevP_LigneCaché, .ElevS_LigneCaché, False, False, False, False, False)

            With OptAffAtt(nutyp)
                Cle = Pref & "ELEV.NOMPROF"
                DecompCfgStr(Cle, "-1 -1 -1 -1", False, NomSection)
                .Elev_NomSec_P = 0 <> xai(1)
                .Elev_NomSec_S = 0 <> xai(2)
                .Elev_AffSec_P = 0 <> xai(3)
                .Elev_AffSec_S = 0 <> xai(4)
            End With
            With OptAffAtt(nutyp)
                Cle = Pref & "ELEV.MSK"
                DecompCfgStr(Cle, "", False, NomSection)
                .Elev_mskBAR_P = 0 <> xai(1)
                .Elev_mskBAR_S = 0 <> xai(2)
                .Elev_mskPLA_P = 0 <> xai(3)
                .Elev_mskPLA_S = 0 <> xai(4)
            End With
            With OptAffAtt(nutyp)
                Cle = Pref & "ELEV.MSK_TX"
                DecompCfgStr(Cle, "", False, NomSection)
                .Elev_MskTX_P = 0 <> xai(1)
                .Elev_MskTX_S = 0 <> xai(2)
            End With


            With OptAffAtt(nutyp)
                Cle = Pref & "ELEV.MSK_WLD"
                DecompCfgStr(Cle, "", False, NomSection)
                .Elev_mskWLD_g = 0 <> xai(1)
                .Elev_mskWLD_d = 0 <> xai(2)
            End With

            With OptAffAtt(nutyp)
                Cle = Pref & "ELEV.DIV"
                DecompCfgStr(Cle, "", False, NomSection)
                .Elev_nudiag = 0 <> xai(1)
            End With

            With OptAffAtt(nutyp)
                Cle = Pref & "ELEV.ECLATEE"
                ' The default "0 .2 .2" leaves the exploded view off, with 0.2 as both offsets.
                DecompCfgStr(Cle, "0 .2 .2", False, NomSection)
                .Elev_Eclatée = 0 <> xai(1)
                .Elev_Eclatée_DistP = xad(2)
                .Elev_Eclatée_DistS = xad(3)
            End With
            With OptAffAtt(nutyp)
                Cle = Pref & "PERS.AXE"
                DecompCfgStr(Cle, "", False, NomSection)
                .Pers_PouAxe = 0 <> xai(1)
                .Pers_Epure = 0 <> xai(2)
                .Pers_TraitCoupe = 0 <> xai(3)
                .Pers_LigneCaché = 0 <> xai(4)
            End With
            With OptAffAtt(nutyp)
                Cle = Pref & "PERS.HTXT"
                DecompCfgStr(Cle, "1", False, NomSection)
                .Pers_CSize = xad(1)
            End With
            With OptAffAtt(nutyp)
                Cle = Pref & "PERS.ROT"
                ' The default expression evaluates to the string "225 -30", so RotV starts at 225
                ' and RotH at -30.
                DecompCfgStr(Cle, 225 & " " & -30, False, NomSection)
                .Pers_RotV = xas(1) 'decallage vertical
                .Pers_RotH = xas(2) 'rotation horizontal
                ' Copying the angles into g3d makes the 3D view state follow the last type loaded.
                g3d.G3D_rot_v = .Pers_RotV
                g3d.G3D_rot_h = .Pers_RotH
            End With
            'marges

            With OptAffAtt(nutyp)
                Cle = Pref & "MARGES"
                ' The four values fill the right, left, top and bottom margins in that order, each
                ' defaulting to 0.2.
                GCfgLstSng(NomSection, Cle, "0.2 0.2 0.2 0.2", .MargeD_ini, .MargeG_ini, .MargeS_ini, .MargeI_ini, 0, 0, 0)
            End With


            With OptAffAtt(nutyp)
                Cle = Pref & "POSPLA"
                ' By default VPLA_Pos is 1 and VPLA_Dis_ini is 0.2.
                DecompCfgStr(Cle, "1 .2", False, NomSection)
                .VPLA_Pos = xai(1)
                .VPLA_Dis_ini = xad(2)
            End With

            GCfgLstBln(NomSection, Pref & "VPLA.BOU.COT", "-1 -1", _
                OptAffAtt(nutyp).VPLA_bou_CotH, OptAffAtt(nutyp).VPLA_bou_cotV, _
                False, False, False, False, False)

            GCfgLstBln(NomSection, Pref & "VPLA.PLA.COT", "-1 -1", _
                OptAffAtt(nutyp).VPLA_pla_CotH, OptAffAtt(nutyp).VPLA_pla_CotV, _
                False, False, False, False, False)


            ' Both amorce values default to -2.
            GCfgLstSng(NomSection, Pref & "AMORCES", "-2 -2", _
               OptAffAtt(nutyp).BarP_amorceINI, OptAffAtt(nutyp).BarS_amorceINI, _
               0, 0, 0, 0, 0)

            ' By default the DXF scale is 1 and the DXF character size is 0.01.
            GCfgLstSng(NomSection, Pref & "DXF", "1 0.01", _
                OptAffAtt(nutyp).DXF_Scale, OptAffAtt(nutyp).DXF_CSize, _
                0, 0, 0, 0, 0)

            OptAffAtt(nutyp).AutoLoad = 0 <> GCfgInt(NomSection, Pref & "AutoLoad", -1) 'attention r depart
            OptAffAtt(nutyp).AutoSave = 0 <> GCfgInt(NomSection, Pref & "AutoSave", -1)

            'Charger les templates
            AttOptED_Gcfg(nutyp)
        End With


    End Sub

    ''' <summary>
    ''' Always reads the options of the global ATT_typ, never of a type passed in. Unknown codes
    ''' return "", and numbers are converted to text implicitly: with ModeDessin = 1, "PERSP" gives
    ''' "1" and "ELEV" gives "0".
    ''' </summary>
    Function OptAffAtt_TplCodes(ByRef c As String) As String
        Dim nt As Integer
        Dim r As String

        r = ""
        nt = ATT_typ
        ' Codes starting with "PERSP_" go to the first Select; all other codes are compared as a
        ' whole.
        If wStrLeft(c, "PERSP_") Then
            Select Case c
                Case "ROT.V" 'decallage vertical
                    r = OptAffAtt(nt).Pers_RotV
                Case "ROT.H" 'rotation horizontale axe Z +
                    r = OptAffAtt(nt).Pers_RotH
            End Select
        Else
            Select Case c
                Case "PERSP"
                    r = OptAffAtt(nt).ModeDessin
                Case "ELEV"
                    r = 1 - OptAffAtt(nt).ModeDessin
            End Select
        End If
        OptAffAtt_TplCodes = r

    End Function

    ''' <summary>
    ''' The sign of posCOT chooses the reference line and its absolute value the distance multiple:
    ''' -3 gives nuLP = 2 and nDV = 3, while +3 gives nuLP = 1 and nDV = 3.
    ''' </summary>
    Private Sub posCOTx(ByVal posCOT As Short, ByRef nuLP As Short, ByRef nDV As Short)
        nuLP = 0
        Select Case posCOT 'if cotgouX_maxi
            Case Is < 0
                nuLP = 2
            Case Is > 0
                nuLP = 1
            Case Else
                ' Zero means no dimension. nuLP stays 0 and nDV keeps the caller's value, so
                ' callers test nuLP before using nDV.
                Exit Sub
        End Select
        nDV = Math.Abs(posCOT)
    End Sub
    Private Sub poscoty(ByVal posCOT As Short, ByRef nuLP As Short, ByRef nDV As Short)
        posCOTx(posCOT, nuLP, nDV)
        If nuLP <> 0 Then nuLP = nuLP + 2
    End Sub

    ''' <summary>
    ''' Offsets reference line lp(nuLP) by nDV * dv * sLP(nuLP), where sLP gives the side. For
    ''' example, nDV 2, dv 5 and sLP -1 shift the line by -10. The dimension is then built from the
    ''' ends of the shifted line and the first nbPcota points of Pcota.
    ''' </summary>
    Private Sub tracerLPx(ByRef COTcvDIM As Single, ByRef CHoriz As Short, ByRef dv As Single, ByRef lp() As Math2d.t_line2d, ByRef nuLP As Short, ByRef nDV As Short, ByRef sLP() As Short, ByRef nbPcota As Short, ByRef Pcota() As Math2d.point2D)
        Dim NVCOTA As t_NewCotation = New t_NewCotation(0)
        Dim l As Math2d.t_line2d
        l = Math2d.Parall_Line2d_Line2d(lp(nuLP), CDbl(nDV * dv * sLP(nuLP)))
        NVCOTA.setFrom(pt_NewCotation(l.Deb, l.fin, nbPcota, Pcota))
        ' The signed value sLP(nuLP) * 0.01 and the current type's LngCotaCourt are passed on to
        ' GNewCotation along with the caller's size and orientation.
        GNewCotation(NVCOTA, 0, sLP(nuLP) * 0.01, COTcvDIM, OptAffAtt(ATT_typ).LngCotaCourt, CHoriz)
    End Sub

    ''' <summary>
    ''' Draws the overall X dimension between p(iPxmin) and p(iPxmax). posCOT is overwritten with
    ''' cotGouX_Maxi through ByRef.
    ''' </summary>
    Private Sub CotX_GOU_maxi(ByRef nbPcota As Short, ByRef posCOT As Short, ByRef p() As Math2d.point2D, ByRef optaff As t_OptAffGOUSSET, ByRef COTcvDIM As Single, ByRef CHoriz As Short, ByRef dv As Single, ByRef iPxmin As Short, ByRef iPxmax As Short, ByRef lp() As Math2d.t_line2d, ByRef nuLP As Short, ByRef nDV As Short, ByRef sLP() As Short, ByRef Pcota() As Math2d.point2D)
        posCOT = optaff.cotGouX_Maxi 'if cotgouX_maxi
        posCOTx(posCOT, nuLP, nDV)
        If nuLP > 0 Then
            ' A two-point chain: only the two extreme points, with nothing in between.
            nbPcota = 2
            Pcota(1) = p(iPxmin)
            Pcota(2) = p(iPxmax)
            tracerLPx(COTcvDIM, CHoriz, dv, lp, nuLP, nDV, sLP, nbPcota, Pcota)
        End If
    End Sub

    Private Sub CotX_GOU_Points(ByRef nbPcota As Short, ByRef posCOT As Short, ByRef nPc As Short, ByRef Np As Short, ByRef p() As Math2d.point2D, ByRef optaff As t_OptAffGOUSSET, ByRef COTcvDIM As Single, ByRef i As Short, ByRef ipc() As Short, ByRef lc() As Single, ByRef PLoc() As Math2d.point2D, ByRef CHoriz As Short, ByRef dv As Single, ByRef iPxmin As Short, ByRef iPxmax As Short, ByRef lp() As Math2d.t_line2d, ByRef nuLP As Short, ByRef nDV As Short, ByRef sLP() As Short, ByRef Pcota() As Math2d.point2D)
        posCOT = optaff.cotGouX_Points
        posCOTx(posCOT, nuLP, nDV)
        If nuLP > 0 Then
            nPc = 0
            For i = 1 To Np
                ' Filters on the local coordinates PLoc but later draws the matching p points. The
                ' 0.0001 margin on each side drops points level with either extreme, so the chain
                ' ends are not repeated.
                If PLoc(iPxmin).x + 0.0001 < PLoc(i).x And PLoc(i).x < PLoc(iPxmax).x - 0.0001 Then
                    nPc = nPc + 1
                    ' i is a ByRef loop counter, so the caller's i is left at Np + 1.
                    ipc(nPc) = i
                    lc(nPc) = PLoc(i).x
                End If
            Next i
            ' With no intermediate point nothing is drawn here; only the overall dimension, if
            ' enabled, remains.
            If nPc > 0 Then
                ' tribul is given the x keys lc with their point indices ipc, and the chain below
                ' follows ipc in the order it leaves.
                Math2d.tribul(nPc, lc, ipc, False, 0)
                nbPcota = 1
                Pcota(1) = p(iPxmin)
                For i = 1 To nPc
                    nbPcota = nbPcota + 1
                    Pcota(nbPcota) = p(ipc(i))
                Next i

                ' Closes the chain on the maximum. With 2 intermediate points nbPcota ends at 4,
                ' so Pcota must hold nPc + 2 entries.
                nbPcota = nbPcota + 1
                Pcota(nbPcota) = p(iPxmax)
                tracerLPx(COTcvDIM, CHoriz, dv, lp, nuLP, nDV, sLP, nbPcota, Pcota)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Chains the X extremes of p with every bolt, taken in the order of their local x in BOUloc,
    ''' while the points drawn come from pbou. Unlike the point version, no tolerance filter is
    ''' applied, so all NbBou bolts are included.
    ''' </summary>
    Private Sub CotX_BOU(ByRef pbou() As Math2d.point2D, ByRef nbPcota As Short, ByRef BOUloc() As Math2d.point2D, ByRef NbBou As Short, ByRef posCOT As Short, ByRef nPc As Short, ByRef p() As Math2d.point2D, ByRef optaff As t_OptAffGOUSSET, ByRef COTcvDIM As Single, ByRef i As Short, ByRef ipc() As Short, ByRef lc() As Single, ByRef CHoriz As Short, ByRef dv As Single, ByRef iPxmin As Short, ByRef iPxmax As Short, ByRef lp() As Math2d.t_line2d, ByRef nuLP As Short, ByRef nDV As Short, ByRef sLP() As Short, ByRef Pcota() As Math2d.point2D, ByRef bou() As t_BOUgou)
        posCOT = optaff.cotBouX
        posCOTx(posCOT, nuLP, nDV)
        If nuLP > 0 Then
            nPc = 0
            ' ib is local, while i below is the caller's ByRef variable and is left at nPc + 1.
            For ib As Short = 1 To NbBou
                nPc = nPc + 1
                lc(nPc) = BOUloc(ib).x
                ipc(nPc) = ib
            Next ib
            ' With NbBou = 0, nPc stays 0 and no dimension is drawn.
            If nPc > 0 Then
                Math2d.tribul(nPc, lc, ipc, False, 0.0)
                nbPcota = 1
                Pcota(1) = p(iPxmin)
                For i = 1 To nPc
                    nbPcota = nbPcota + 1
                    Pcota(nbPcota) = pbou(ipc(i))
                Next
                nbPcota = nbPcota + 1
                Pcota(nbPcota) = p(iPxmax)
                tracerLPx(COTcvDIM, CHoriz, dv, lp, nuLP, nDV, sLP, nbPcota, Pcota)
            End If
        End If

    End Sub

    Private Sub CotY_GOU_maxi(ByRef nbPcota As Short, ByRef posCOT As Short, ByRef p() As Math2d.point2D, ByRef optaff As t_OptAffGOUSSET, ByRef COTcvDIM As Single, ByRef CHoriz As Short, ByRef dv As Single, ByRef iPymin As Short, ByRef iPymax As Short, ByRef lp() As Math2d.t_line2d, ByRef nuLP As Short, ByRef nDV As Short, ByRef sLP() As Short, ByRef Pcota() As Math2d.point2D)

        posCOT = optaff.cotGouY_Maxi 'if cotgouy
        poscoty(posCOT, nuLP, nDV)
        If nuLP > 0 Then
            nbPcota = 2
            Pcota(1) = p(iPymin)
            Pcota(2) = p(iPymax)
            tracerLPx(COTcvDIM, CHoriz, dv, lp, nuLP, nDV, sLP, nbPcota, Pcota)

        End If

    End Sub

    Private Sub CotY_GOU_Points(ByRef nbPcota As Short, ByRef nPc As Short, ByRef posCOT As Short, ByRef Np As Short, ByRef p() As Math2d.point2D, ByRef optaff As t_OptAffGOUSSET, ByRef COTcvDIM As Single, ByRef i As Short, ByRef ipc() As Short, ByRef lc() As Single, ByRef PLoc() As Math2d.point2D, ByRef CHoriz As Short, ByRef dv As Single, ByRef iPymin As Short, ByRef iPymax As Short, ByRef lp() As Math2d.t_line2d, ByRef nuLP As Short, ByRef nDV As Short, ByRef sLP() As Short, ByRef Pcota() As Math2d.point2D)
        posCOT = optaff.cotGouY_Points
        poscoty(posCOT, nuLP, nDV)
        If nuLP > 0 Then
            nPc = 0
            For i = 1 To Np
                ' The same 0.0001 margin excludes points level with the lowest or highest y.
                If PLoc(iPymin).y + 0.0001 < PLoc(i).y And PLoc(i).y < PLoc(iPymax).y - 0.0001 Then
                    nPc = nPc + 1
                    ipc(nPc) = i
                    lc(nPc) = PLoc(i).y
                End If
            Next i

            If nPc > 0 Then
                Math2d.tribul(nPc, lc, ipc, False, 0)
                nbPcota = 1
                Pcota(1) = p(iPymin)
                For i = 1 To nPc
                    nbPcota = nbPcota + 1
                    Pcota(nbPcota) = p(ipc(i))
                Next i
                ' The chain ends on p(iPymax). With 3 intermediate points nbPcota ends at 5.
                nbPcota = nbPcota + 1
                Pcota(nbPcota) = p(iPymax)
                tracerLPx(COTcvDIM, CHoriz, dv, lp, nuLP, nDV, sLP, nbPcota, Pcota)
            End If
        End If
    End Sub


End Module
