' Builds the stiffener part of an RTF report for two groups of values held in qval(2, …), and
' finds the smallest thickness to be welded. BL02_Ed_Raid_ENC writes a titled table for each group
' whose flag is positive. Each table lists three dimensions and, when sys(20) is 1, three stresses
' checked against limits derived from Plats_sigmaAdm. TWmin_àsouder_TP reads the same two groups
' and flags, so an inactive group never lowers its result.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Math

Partial Module BL02_module_PIEDS

#Region " Partie Enc Remorquage  "

    Private Sub BL02_Ed_Raid_ENC(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef xchang() As Short)
        ' The first stress of each group is checked against this scaled limit, the other two
        ' against Plats_sigmaAdm itself.
        Dim psi As Single = psiac * Plats_sigmaAdm
        Dim Soutext As String
        Dim wpsi As String, wPlims As String
        wpsi = valPRS(psi * 1000) & Unit_PRS()
        wPlims = valPRS(Plats_sigmaAdm * 1000) & Unit_PRS()

        With rtf

            'FOND
            If qval(2, 41) > 0 Then
                rtfPtitre(rtf, 263, "", False, False, False, False, False, False)
                RTFTab_LineStart(rtf, "", True, False, 4, 2, "-320", 7)
                PrnDonDIM(rtf, -95, xchang(42), qval(2, 42) / 100, "")
                PrnDonDIM(rtf, -96, xchang(43), qval(2, 43) / 100, "")
                PrnDonDIM(rtf, -97, xchang(44), qval(2, 44) / 100, "")
                If sys(20) = 1 Then ' DERÏVE de MV'
                    ' Stresses are divided by 100 to compare but multiplied by 10 to print. For
                    ' example, 250 is compared as 2.5 and printed as 2500. A value over its limit
                    ' gets "!!!!" appended.
                    Soutext = IIf(qval(2, 45) / 100 > psi, "> " & wpsi & " !!!!", "< " & wpsi)
                    RTFTab_LinePRS(rtf, -98, qval(2, 45) * 10, Soutext, 0)
                    Soutext = IIf(qval(2, 46) / 100 > Plats_sigmaAdm, "> " & wPlims & " !!!!", "< " & wPlims)
                    RTFTab_LinePRS(rtf, -99, qval(2, 46) * 10, Soutext, 0)
                    Soutext = IIf(BL2_Enc_RaidL_SigmaVonMises / 100 > Plats_sigmaAdm, "> " & wPlims & " !!!!", "< " & wPlims)
                    RTFTab_LinePRS(rtf, -100, BL2_Enc_RaidL_SigmaVonMises * 10, Soutext, 0)
                End If
                RTFtab_end(rtf, False)
            End If

            'Bordé
            If qval(2, 47) > 0 Then
                ' The second group repeats the first with indices shifted by 6, from 47 to 52.
                rtfPtitre(rtf, 269, "", False, False, False, False, False, False)
                RTFTab_LineStart(rtf, "", True, False, 4, 2, "-320", 7)
                PrnDonDIM(rtf, -95, xchang(48), qval(2, 48) / 100, "")
                PrnDonDIM(rtf, -96, xchang(49), qval(2, 49) / 100, "")
                PrnDonDIM(rtf, -97, xchang(50), qval(2, 50) / 100, "")
                If sys(20) = 1 Then ' DERÏVE de MV'
                    Soutext = IIf(qval(2, 51) / 100 > psi, "> " & wpsi & " !!!!", "< " & wpsi)
                    RTFTab_LinePRS(rtf, -98, qval(2, 51) * 10, Soutext, 0)
                    Soutext = IIf(qval(2, 52) / 100 > Plats_sigmaAdm, "> " & wPlims & " !!!!", "<" & wPlims)
                    RTFTab_LinePRS(rtf, -99, qval(2, 52) * 10, Soutext, 0)
                    Soutext = IIf(BL2_Enc_RaidT_SigmaVonMises / 100 > Plats_sigmaAdm, "> " & wPlims & " !!!!", "< " & wPlims)
                    RTFTab_LinePRS(rtf, -100, BL2_Enc_RaidT_SigmaVonMises * 10, Soutext, 0)
                End If
                RTFtab_end(rtf, False)
            End If

        End With
    End Sub

    ''' <summary>
    ''' Starts from poto.tw and keeps the smallest positive candidate. wTw returns the label of the
    ''' winning thickness.
    ''' </summary>
    Private Function TWmin_àsouder_TP(Optional ByRef wTw As String = "") As Single
        Dim xx As Single, ier As Short, i As Short
        TWmin_àsouder_TP = poto.tw : wTw = "tw" & RTF_module.RTFindice("c")
        If don2.R_Art.ep_obliq > 0 And don2.R_Art.ep_obliq < TWmin_àsouder_TP Then
            TWmin_àsouder_TP = don2.R_Art.ep_obliq : wTw = "tr"
        End If
        For i = 0 To 1
            ' An offset of 0 or 6 selects the first or second group's indices.
            ier = i * 6
            If qval(2, 41 + ier) = 0 Then GoTo non_Actif
            xx = qval(2, 44 + ier) * 10
            ' Zero or negative thicknesses are ignored, so they can never become the minimum.
            If xx > 0 And xx < TWmin_àsouder_TP Then TWmin_àsouder_TP = xx : wTw = "tr"
non_Actif:
        Next
    End Function

#End Region
End Module
