' Writes a joint file for the detailing program by copying a per-macro template line by line and
' replacing the values of recognised keys with dimensions taken from the module-level connection
' state. ExportXST picks a macro number from the connection type, asks for the target file, opens
' the template and the output file, and hands both file numbers to one writer, ExportXST_J14, J37,
' J39, J40, J106 or ExportXST_Pied. Each writer splits every template line into key and value,
' keeps the template value for keys it does not handle, and returns in its last argument a text of
' limitations that ExportXST shows once both files are closed. The moment-joint writers send
' unhandled keys to ExportXST_EncCMN for bolt data, while the base-plate writer reads its figures
' from qval row 2.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module BL_XST


    ''' <summary>
    ''' The macro number drives the template name, the file extension and the writer. Example:
    ''' POUPOU with renx.lng=500 and renx.sec.h=300 gives 106, extension "j106", template dprg &amp;
    ''' "106.XST" and ExportXST_J106; if either value is zero it gives 14.
    ''' </summary>
    Sub ExportXST()

        ' VB.NET applies the trailing As String to every name in this list, so all of them are
        ' String.
        Dim Prg_Rep_XST, Nfic, DMacro, ficmod, Ext, NomMac_XST, phrase1, phrase2 As String
        Dim Num_macro, NbPos As Short
        Dim ftmp As String


        Nfic = "" : phrase1 = "" : phrase2 = "" : NomMac_XST = ""
        ' Last export folder, read from the DIR.XST setting with an empty default; it seeds the
        ' dialog and is written back only after a successful export.
        Prg_Rep_XST = GCfgStr(Prog, "DIR.XST", "")
        ' Runtime errors from here on, including those raised inside the writer subs, go to Err_,
        ' which reports them and closes any file already opened.
        On Error GoTo Err_
        DecompNomFic(ficlia, Nfic, Nfic, phrase1, Nfic)
        Num_macro = 0
        ' Num_macro stays 0 for any connection type not handled here, which ends the export before
        ' a dialog is shown. For base plates BL2_encas chooses 1014 over 1004.
        Select Case ATT_typ
            Case e_JType.Base_Isection
                Num_macro = IIf(BL2_encas, 1014, 1004)
            Case e_JType.enc
                Select Case typ_enc1
                    Case e_typ_enc1.POUPOU
                        ' The extension-based macro is used only when renx.lng and renx.sec.h are
                        ' both positive.
                        If renx.lng > 0 And renx.sec.h > 0 Then Num_macro = 106 Else Num_macro = 14
                    Case e_typ_enc1.POTPOU
                        Num_macro = 39
                    Case e_typ_enc1.POUPOT
                        ' POUPOT: with a continuous column, 40 when an extension exists, else 39;
                        ' otherwise 40 when an extension exists, else 37.
                        If Pcontinu = e_ColumnContinuity.CONTINU Then
                            If renx.lng > 0 And renx.sec.h > 0 Then Num_macro = 40 Else Num_macro = 39
                        Else
                            If renx.lng > 0 And renx.sec.h > 0 Then Num_macro = 40 Else Num_macro = 37
                        End If
                End Select
        End Select
        If Num_macro = 0 Then
            MsgBox("Ce type d'attaches n'est pas prévu à l'export vers XSTEEL")
            Exit Sub
        End If

        ' The extension is "j" plus the macro number, e.g. "j40", and is used both as default
        ' extension and in the dialog filter.
        DMacro = "j" & CStr(Num_macro)

        With MainForm.dia1Save
            .CheckFileExists = False
            .InitialDirectory = Prg_Rep_XST
            .DefaultExt = DMacro
            .Filter = "Joint " + DMacro + "|*." + DMacro
            ' A non-empty assUTI is proposed as the file name; any non-empty string compares
            ' greater than "".
            If assUTI > "" Then
                .FileName = assUTI
            Else
                .FileName = ""
            End If
            ' Removing before adding keeps exactly one FileOk handler on the shared dialog,
            ' however many times this sub runs.
            RemoveHandler .FileOk, AddressOf HandleSaveDialogSaveClicked
            AddHandler .FileOk, AddressOf HandleSaveDialogSaveClicked
            .OverwritePrompt = False
            ' Cancel leaves ftmp empty and the export stops without opening any file.
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then ftmp = .FileName Else ftmp = ""
        End With
        If ftmp = "" Then Exit Sub
        ' Template path is dprg followed by the macro number, e.g. dprg & "1014.XST" for a
        ' BL2_encas base plate.
        ficmod = dprg & Num_macro & ".XST"
        ' Dir returns an empty string when no file matches, so a missing template stops the export
        ' with instructions.
        If Dir(ficmod) = "" Then
            MsgBox("Le fichier-modèle " + ficmod + " n'existe pas !" _
            & cr + "Pour en créer un, sauver un joint avec la macro correspondante sous XSTEEL et renommer en " + ficmod)
            Exit Sub
        End If
        Dim fxsm, fP As Short
        ' The template is opened before the second FreeFile call so that the two calls return
        ' different file numbers.
        fxsm = FreeFile()
        FileOpen(fxsm, ficmod, OpenMode.Input)
        fP = FreeFile()
        FileOpen(fP, ftmp, OpenMode.Output)

        ' NomMac_XST receives what DecompNomFic puts in its fourth argument for the chosen path;
        ' writers put it on the SAVEAS_FILE line.
        DecompNomFic(ftmp, Nfic, Nfic, NomMac_XST, Nfic)
        Dim restriction As String = ""

        ' Dispatch mirrors the selection above; base plates go to ExportXST_Pied for both 1004 and
        ' 1014.
        Select Case ATT_typ
            Case e_JType.Base_Isection
                ExportXST_Pied(NomMac_XST, fxsm, fP, restriction)
                tra = "D"
                NbPos = NbPosD
            Case e_JType.enc
                Select Case typ_enc1
                    Case e_typ_enc1.POUPOU
                        NbPos = NbPosD
                        Select Case Num_macro
                            Case 14
                                ExportXST_J14(NomMac_XST, fxsm, fP, restriction)
                            Case 106
                                ExportXST_J106(NomMac_XST, fxsm, fP, restriction)
                        End Select
                    Case e_typ_enc1.POUPOT, e_typ_enc1.POTPOU
                        ' NbPos takes NbPosD on the D side or for POTPOU, otherwise NbPosG.
                        If tra = "D" Or typ_enc1 = e_typ_enc1.POTPOU Then
                            NbPos = NbPosD
                        Else
                            NbPos = NbPosG
                        End If
                        Select Case Num_macro
                            Case 37
                                ExportXST_J37(NomMac_XST, fxsm, fP, restriction)
                            Case 39
                                ExportXST_J39(NomMac_XST, fxsm, fP, restriction)
                            Case 40
                                ExportXST_J40(NomMac_XST, fxsm, fP, restriction)
                        End Select
                End Select
        End Select

        ' The chosen file's folder becomes the next default folder.
        Prg_Rep_XST = ExtractPath(ftmp)

        ' Both files are closed before the limitation message, so the output is fully written
        ' while the message box waits.
        FileClose(fxsm, fP)
        If restriction > "" Then
            MsgBox(restriction)
        End If
        ' History entry and folder setting are written only on this path; the error path jumps
        ' past them through Resume trait.
        his("Export vers Xsteel de " + ftmp)
        WCfgStr(Prog, "DIR.XST", Prg_Rep_XST)


trait:
        On Error GoTo 0
        Exit Sub

' Only handles that FreeFile has given (non-zero) are closed; Resume trait then clears the error
' and leaves the sub.
Err_:
        MsgBox("erreur " & Err.Number & " " & ErrorToString())
        If fxsm > 0 Then FileClose(fxsm)
        If fP > 0 Then FileClose(fP)
        Resume trait
        Resume Next

    End Sub
    ''' <summary>
    ''' Fallback for keys the moment-joint writers do not handle: sets l from the bolt group plx and
    ''' leaves l unchanged for any other key, so the template value is written. LWD with Nf=4,
    ''' sp=60, s=100 gives "60 100 60"; TOLERANCE with DiaTrou=22 and diabou=20 gives 2.
    ''' </summary>
    Sub ExportXST_EncCMN(ByRef cm As String, ByRef l As String)

        Dim Cbou As METAL.Tbou
        Dim Cclas As METAL.Tclas

        Cbou = plx.bou : Cclas = plx.cla
        Select Case cm
            Case Is = "NW"
                l = plx.Nf
            Case Is = "LWD"
                If plx.Nf = 4 Then l = plx.sp & " " & plx.s & " " & plx.sp Else l = plx.s
            ' Material keys keep the template value. "MAT1" To "MAT9" is a text range, so keys
            ' sorting between them, such as "MAT10", also land here.
            Case Is = "MAT", "MAT1" To "MAT9"
            Case Is = "TOLERANCE"
                l = Cbou.DiaTrou - Cbou.diabou
            Case Is = "SCREWDIN"
                l = (libbouXST & Cclas.ClasBou)
            Case Is = "DIAMETER"
                l = Cbou.diabou
        End Select
    End Sub

    ''' <summary>
    ''' Haunched beam-to-beam macro 106. Parts the macro cannot carry are listed in r before the
    ''' template is read, and more are appended while keys are filled.
    ''' </summary>
    Sub ExportXST_J106(ByRef nom As String, ByRef nuIN As Short, ByRef nuout As Short, ByRef r As String)
        Dim prop As String = "", ord As String, pos As Short
        r = ""
        If renx.rdt.ep > 0 Then r &= "Le raidisseur d'ame de la poutre n'est pas récupéré dans XSTEEL" & cr
        If plx.srxs.a > 0 Then r &= "Boulons extérieurs sup mal gérés par l'export vers XSTEEL" & cr
        If plx.srxi.a > 0 Then r &= "Boulons extérieurs inf mal gérés par l'export vers XSTEEL" & cr
        Dim ch1 As String, i As Short
        Dim NullCh As String = VB6.Format(-2147483648.0, "")
        ' Parsing example: "joint.TPL1 10" gives prop "joint.TPL1", ch1 "10", ord "TPL1"; with no
        ' dot the whole key is used. A line without a space gives pos 0, which Mid rejects, so the
        ' error goes to ExportXST's handler.
        While Not EOF(nuIN)
            Input(nuIN, prop)
            prop = Trim(prop)
            pos = InStr(prop, " ")
            ch1 = Trim(Mid(prop, pos))
            prop = Trim(Left(prop, pos))
            pos = InStr(prop, ".")
            ord = UCase(Mid(prop, pos + 1))
            Select Case ord
                ' An empty key leaves the line as read.
                Case Is = ""
                Case Is = "SAVEAS_FILE"
                    ch1 = nom
                Case Is = "BDIST1"
                    ' BDIST1 example: renx.sec.h=300 and trax.h=400 give 500.
                    ch1 = VB6.Format(renx.sec.h + trax.h / 2)
                Case Is = "BDIST2", Is = "BDIST3"
                    ch1 = renx.lng
                Case Is = "TPL1"
                    ch1 = plx.e
                Case Is = "BPL1"
                    ch1 = plx.b
                Case Is = "E2"
                    If plx.ers > 0 Then
                        ch1 = "20" : r &= "Le renforcement de la semelle inf n'est pas récupéré par XSTEEL" & cr
                    Else
                        ch1 = "10"
                    End If
                Case Is = "E1"
                    ' With upper outer bolts, E1 is the stiffener width if one exists, else the
                    ' edge distance plus 1.5 hole diameters, e.g. srxs.a=40 and DiaTrou=22 give
                    ' 73.
                    If plx.srxs.a > 0 Then
                        If plx.rxs.e > 0 Then
                            ch1 = CStr(plx.rxs.b) : r &= "Le raid_bls_sup n'est pas récupéré par XSTEEL" & cr
                        Else
                            ch1 = (plx.srxs.a + 1.5 * plx.bou.DiaTrou)
                        End If
                    Else
                        ch1 = "10'"
                    End If
                Case Is = "NB" : ch1 = Nb
                Case Is = "LBTYP" : ch1 = "1"
                ' ang is in degrees and converted to radians; the flange thickness is measured
                ' along the slope. Example: trax.tf=12, ang=60 gives 24, plus d(1,2), then Int
                ' rounds down.
                Case Is = "LBA" : ch1 = Int(trax.tf / Math.Cos(ang / 180 * 3.14159265358979) + d(1, 2))
                Case Is = "LBD"
                    ch1 = ""
                    ' Pitches between successive rows of d column 1, each after a space: Nb=3 with
                    ' 300, 200, 80 gives " 100 120"; Nb below 2 leaves it empty.
                    For i = 2 To Nb : ch1 &= " " & CShort(d(i - 1, 1) - d(i, 1)) : Next
                Case Else : ExportXST_EncCMN(ord, ch1)
            End Select
            RemplaceComma(ch1)
            ' The full key, prefix included, is written back with the new value.
            PrintLine(nuout, prop & " " & ch1)
        End While

    End Sub

    ''' <summary>
    ''' Beam-to-beam macro 14 without extension. Messages gather in rest and reach restriction only
    ''' after the whole template is read.
    ''' </summary>
    Sub ExportXST_J14(ByRef nom As String, ByRef nuIN As Short, ByRef nuout As Short, ByRef restriction As String)
        Dim prop As String = "", ord As String, pos As Short
        Dim ch1 As String, i As Short, rest As String
        Dim NullCh As String = VB6.Format(-2147483648.0, "")
        rest = ""
        If plx.rxs.e > 0 Then rest &= "Le raid_bls_ext_sup n'est pas récupéré par XSTEEL"
        While Not EOF(nuIN)
            Input(nuIN, prop)
            prop = Trim(prop)
            pos = InStr(prop, " ")
            ch1 = Trim(Mid(prop, pos))
            prop = Trim(Left(prop, pos))
            pos = InStr(prop, ".")
            ord = UCase(Mid(prop, pos + 1))
            Select Case ord
                Case Is = ""
                Case Is = "SAVEAS_FILE"
                    ch1 = nom
                Case Is = "TPL1", Is = "TPL2"
                    ch1 = VB6.Format(plx.e)
                Case Is = "BPL1", Is = "BPL2"
                    ch1 = VB6.Format(plx.b)
                Case Is = "TPL5"
                    ch1 = VB6.Format(plx.rxi.e)
                Case Is = "BPL5"
                    ' Without a lower outer stiffener BPL5 keeps the template value.
                    If plx.rxi.e > 0 Then
                        If FormRaidExt = 0 Then rest &= "La forme du raid_bls_ext_inf ne sera pas tout à fait la même dans XSTEEL" & cr
                        ch1 = VB6.Format(plx.rxi.l)
                    End If
                Case Is = "SKEW"
                    ' SKEW example: rxi.b=50, rxi.l=100, ang=30 gives Int(50 + 50) = 100.
                    If plx.rxi.e > 0 Then ch1 = VB6.Format(Int(plx.rxi.b + plx.rxi.l * Math.Sin(ang / 180 * 3.14159265358979)))
                Case Is = "E1", Is = "EPR1"
                    ' This macro takes the edge distances as negative values, e.g. -73 for the
                    ' figures used in ExportXST_J106.
                    If plx.srxs.a > 0 Then
                        If plx.rxs.e > 0 Then
                            ch1 = VB6.Format(-plx.rxs.b)
                        Else
                            ch1 = VB6.Format(-(plx.srxs.a + 1.5 * plx.bou.DiaTrou))
                        End If
                    Else
                        ch1 = "-10'"
                    End If
                Case Is = "E2", Is = "EPR2"
                    If plx.srxi.a > 0 Then
                        If plx.rxi.e > 0 Then
                            ch1 = VB6.Format(-plx.rxi.b)
                        Else
                            ch1 = VB6.Format(-(plx.srxi.a + 1.5 * plx.bou.DiaTrou))
                        End If

                    Else
                        ch1 = "-10'"
                    End If


                Case Is = "LWTYP" : ch1 = "2"
                Case Is = "LBTYP" : ch1 = "3"
                ' Unlike the other writers, LBA here adds the last row's d(Nb,1).
                Case Is = "LBA" : ch1 = VB6.Format(Int(trax.tf / Math.Cos(ang / 180 * 3.14159265358979) + d(Nb, 1)))
                Case Is = "NB" : ch1 = VB6.Format(Nb)
                Case Is = "LBD"
                    ch1 = ""
                    ' Pitches taken from d column 2 from the last row back: d(3,2)=250,
                    ' d(2,2)=150, d(1,2)=50 give " 100 100".
                    For i = Nb To 2 Step -1 : ch1 &= " " & VB6.Format(CShort(d(i, 2) - d(i - 1, 2))) : Next
                Case Else : ExportXST_EncCMN(ord, ch1)
            End Select
            RemplaceComma(ch1)
            PrintLine(nuout, prop & " " & ch1)
        End While
        restriction = rest
    End Sub

    ''' <summary>
    ''' Beam-to-column macro 37. The fixed ATTENTION lines are always appended, so the message box
    ''' always appears after this export.
    ''' </summary>
    Sub ExportXST_J37(ByRef nom As String, ByRef nuIN As Short, ByRef nuout As Short, ByRef r As String)
        Dim prop As String = "", ord As String, pos As Short
        r = ""
        ' = binds tighter than Xor, so this holds when exactly one of the two stiffener
        ' thicknesses is zero.
        If plx.rdinf.ep = 0 Xor plx.rdsup.ep = 0 Then r &= "Xsteel génére tj 2 raidisseurs sur l'élément secondaire (poteau)" & cr
        If plx.rdinf.ep <> plx.rdsup.ep Then r &= "c'est l'épaisseur du raidisseur inf qui est exporté pour les 2 raid)" & cr
        If EpRaidAme > 0 And ENC_RaidAme_Type = 1 Then r &= "Le raidisseur diagonal n'est pas récupéré" & cr
        r &= "ATTENTION!!!:" & cr & "- l'élément principal sera la traverse et l'élément secondaire sera le poteau" & cr
        r &= "- le plan de travail doit être mis sur la traverse" & cr
        r &= "- la direction du joint est obligatoirement X+" & cr
        r &= "- la position verticale (haut,bas) des boulons est inversée" & cr
        Dim ch1 As String, i As Short, RW As Short
        Dim NullCh As String = VB6.Format(-2147483648.0, "")
        While Not EOF(nuIN)
            Input(nuIN, prop)
            prop = Trim(prop)
            pos = InStr(prop, " ")
            ch1 = Trim(Mid(prop, pos))
            prop = Trim(Left(prop, pos))
            pos = InStr(prop, ".")
            ord = UCase(Mid(prop, pos + 1))
            Select Case ord
                Case Is = ""
                Case Is = "SAVEAS_FILE"
                    ch1 = nom
                Case Is = "ZSUUNTA" : ch1 = "7"
                Case Is = "TYP" : ch1 = "1"
                Case Is = "TPL3" : ch1 = plx.rdsup.ep
                Case Is = "TPL2" : ch1 = plx.rdinf.ep
                Case Is = "TPL1" : ch1 = plx.e
                ' Here E1 comes from the lower outer bolts and E2 from the upper ones, the reverse
                ' of ExportXST_J39.
                Case Is = "E1"
                    If plx.srxi.a > 0 Then
                        If plx.rxi.e > 0 Then
                            ch1 = -plx.rxi.b : r &= "Le raid_bls_inf n'est pas récupéré par XSTEEL" & cr
                        Else
                            ch1 = -(plx.srxi.a + 1.5 * plx.bou.DiaTrou)
                        End If
                    Else
                        ch1 = "-10"
                    End If
                Case Is = "E2"
                    If plx.srxs.a > 0 Then
                        If plx.rxs.e > 0 Then
                            ch1 = -plx.rxs.b : r &= "Le raid_bls_sup n'est pas récupéré par XSTEEL" & cr
                        Else
                            ch1 = -(plx.srxs.a + 1.5 * plx.bou.DiaTrou)
                        End If
                    Else
                        ch1 = "-10'"
                    End If
                ' Edge distance on each side of the bolt lines: b=200, Nf=4, sp=40, s=80 give
                ' RW=160 and 20; with two lines and s=100, 50.
                Case Is = "RW1", Is = "RW2"
                    If plx.Nf = 4 Then RW = 2 * plx.sp + plx.s Else RW = plx.s
                    ch1 = (plx.b - RW) / 2
                Case Is = "NB" : ch1 = Nb
                Case Is = "LBTYP" : ch1 = "3"
                Case Is = "LBA" : ch1 = Int(trax.tf / Math.Cos(ang / 180 * 3.14159265358979) + d(1, 2))
                Case Is = "LBD"
                    ch1 = ""
                    For i = 2 To Nb : ch1 &= " " & CShort(d(i - 1, 1) - d(i, 1)) : Next
                Case Else : ExportXST_EncCMN(ord, ch1)
            End Select
            RemplaceComma(ch1)
            PrintLine(nuout, prop & " " & ch1)
        End While
    End Sub

    ''' <summary>
    ''' Column-to-beam macro 39, built like ExportXST_J37 but with ZSUUNTA "3", only the lower
    ''' stiffener thickness, BPL1 and formatted values; its ATTENTION lines also make the message
    ''' always appear.
    ''' </summary>
    Sub ExportXST_J39(ByRef nom As String, ByRef nuIN As Short, ByRef nuout As Short, ByRef r As String)
        Dim prop As String = "", ord As String, pos As Short
        r = ""
        If plx.rdinf.ep = 0 Xor plx.rdsup.ep = 0 Then r &= "Xsteel génére tj 2 raidisseurs sur l'élément secondaire (poteau)" & cr
        If plx.rdinf.ep <> plx.rdsup.ep Then r &= "c'est l'épaisseur du raidisseur inf qui est exporté pour les 2 raid)" & cr
        If EpRaidAme > 0 Then
            Select Case ENC_RaidAme_Type
                Case 1 : r &= "Le raidisseur diagonal n'est pas récupéré" & cr
                Case 2 : r &= "La contre-plaque sur ame de poteau n'est pas récupérée" & cr
            End Select
        End If
        r &= "ATTENTION!!!:" & cr & "- l'élément principal sera la traverse et l'élément secondaire sera le poteau" & cr
        r &= "- le plan de travail doit être mis sur la traverse" & cr
        r &= "- la direction du joint est obligatoirement X+" & cr
        r &= "- la position verticale (haut,bas) des boulons est inversée" & cr
        Dim ch1 As String, i As Short
        Dim NullCh As String = VB6.Format(-2147483648.0, "")
        While Not EOF(nuIN)
            Input(nuIN, prop)
            prop = Trim(prop)
            pos = InStr(prop, " ")
            ch1 = Trim(Mid(prop, pos))
            prop = Trim(Left(prop, pos))
            pos = InStr(prop, ".")
            ord = UCase(Mid(prop, pos + 1))
            Select Case ord
                Case Is = ""
                Case Is = "SAVEAS_FILE"
                    ch1 = nom
                Case Is = "ZSUUNTA" : ch1 = "3"
                Case Is = "TYP" : ch1 = "1"
                Case Is = "TPL2" : ch1 = VB6.Format(plx.rdinf.ep)
                Case Is = "TPL1" : ch1 = VB6.Format(plx.e)
                ' E2 takes the lower outer bolts and E1 the upper ones, both negative.
                Case Is = "E2"
                    If plx.srxi.a > 0 Then
                        If plx.rxi.e > 0 Then
                            ch1 = VB6.Format(-plx.rxi.b) : r &= "Le raid_bls_inf n'est pas récupéré par XSTEEL" & cr
                        Else
                            ch1 = VB6.Format(-(plx.srxi.a + 1.5 * plx.bou.DiaTrou))
                        End If
                    Else
                        ch1 = "-10'"
                    End If
                Case Is = "E1"
                    If plx.srxs.a > 0 Then
                        If plx.rxs.e > 0 Then
                            ch1 = VB6.Format(-plx.rxs.b) : r &= "Le raid_bls_sup n'est pas récupéré par XSTEEL" & cr
                        Else
                            ch1 = VB6.Format(-(plx.srxs.a + 1.5 * plx.bou.DiaTrou))
                        End If
                    Else
                        ch1 = "-10'"
                    End If
                Case Is = "BPL1" : ch1 = VB6.Format(plx.b)
                Case Is = "NB" : ch1 = VB6.Format(Nb)
                Case Is = "LBTYP" : ch1 = "1"
                Case Is = "LBA" : ch1 = VB6.Format(Int(trax.tf / Math.Cos(ang / 180 * 3.14159265358979) + d(1, 2)))
                Case Is = "LBD"
                    ch1 = ""
                    For i = 2 To Nb : ch1 &= " " & VB6.Format(CShort(d(i - 1, 1) - d(i, 1))) : Next
                Case Else : ExportXST_EncCMN(ord, ch1)
            End Select
            RemplaceComma(ch1)
            PrintLine(nuout, prop & " " & ch1)
        End While
    End Sub

    ''' <summary>
    ''' Macro 40 for joints with a beam extension; many keys depend on ENC_RaidAme_Type, Pcontinu
    ''' and renx.rdt, and NullCh is written where the joint lacks the matching part.
    ''' </summary>
    Sub ExportXST_J40(ByRef nom As String, ByRef nuIN As Short, ByRef nuout As Short, ByRef r As String)
        Dim prop As String = "", ord As String, pos As Short
        Dim ch1 As String, i As Short
        r = ""
        If EpRaidAme > 0 And ENC_RaidAme_Type = 1 Then r &= "Le raidisseur diagonal n'est pas récupéré dans XSTEEL" & cr
        Dim NullCh As String = VB6.Format(-2147483648.0, "")
        While Not EOF(nuIN)
            Input(nuIN, prop)
            prop = Trim(prop)
            pos = InStr(prop, " ")
            ch1 = Trim(Mid(prop, pos))
            prop = Trim(Left(prop, pos))
            pos = InStr(prop, ".")
            ord = UCase(Mid(prop, pos + 1))
            Select Case ord
                Case Is = ""
                Case Is = "SAVEAS_FILE"
                    ch1 = nom
                Case Is = "TJ4" : ch1 = plx.rxs.e
                ' The web plate keys 9 are filled only for ENC_RaidAme_Type 2; otherwise the
                ' template value stays.
                Case Is = "TPL9"
                    If ENC_RaidAme_Type = 2 Then ch1 = EpRaidAme
                Case Is = "BPL9"
                    If ENC_RaidAme_Type = 2 Then ch1 = ENC_PlaqAmePot_Larg
                Case Is = "HPL9"
                    If ENC_RaidAme_Type = 2 Then ch1 = ENC_PlaqAmePot_Ysup - ENC_PlaqAmePot_Yinf
                ' BTAB2: "3" for two web plates, "2" for one, "0" when no web plate.
                Case Is = "BTAB2"
                    If ENC_RaidAme_Type = 2 Then
                        If ENC_PlaqAmePot_Nbre = 2 Then ch1 = "3" Else ch1 = "2"
                    Else
                        ch1 = "0"
                    End If
                Case Is = "BTAB3"
                    If ENC_RaidAme_Type = 2 Then
                        If ENC_PlaqAmePot_PenteSup = 0 Then ch1 = "0" Else ch1 = "1"
                    End If
                ' IN and BJ4 keep their template values.
                Case Is = "IN" '? si jour de la soudure?
                Case Is = "WELD" : If ENC_RaidAme_Type = 2 Then ch1 = ENC_PlaqAmePot_Nbouchon
                Case Is = "BJ4" '? lg_raid
                ' IIf evaluates both branches before choosing; HJ4 gets rxs.b only when an upper
                ' outer stiffener exists.
                Case Is = "HJ4" : ch1 = IIf(plx.rxs.e > 0, plx.rxs.b, NullCh)
                Case Is = "ATAB2" : ch1 = IIf(renx.rdt.ep > 0, 1, NullCh)
                Case Is = "HPL10" : ch1 = IIf(renx.rdt.ep > 0 And renx.rdt.Ty = 1, "100", NullCh)
                Case Is = "TPL10" : ch1 = IIf(renx.rdt.ep > 0, renx.rdt.ep, NullCh)
                Case Is = "ATAB3"
                    Select Case Pcontinu
                        Case e_ColumnContinuity.ACR, e_ColumnContinuity.COIFFE : ch1 = "2"
                        Case e_ColumnContinuity.CONTINU : ch1 = "3"
                    End Select
                ' COIFFE: "1" when beams exist on both sides, fRaidAme() holds or upper outer
                ' bolts exist, else "0". CONTINU keeps the template value; ACR gives "1".
                Case Is = "ATAB1"
                    Select Case Pcontinu
                        Case e_ColumnContinuity.COIFFE
                            ch1 = "0"
                            If trag.h > 0 And trad.h > 0 Then ch1 = "1"
                            If fRaidAme() Then ch1 = "1"
                            If plx.srxs.a > 0 Then ch1 = "1"
                        Case e_ColumnContinuity.CONTINU
                        Case e_ColumnContinuity.ACR : ch1 = "1"
                    End Select
                Case Is = "A" : ch1 = renx.lng
                Case Is = "CPROF" : ch1 = Chr(34) & Chr(34)      'nom profilé simple de la traverse
                ' TPL5 starts as the upper stiffener thickness. For COIFFE or ACR with upper outer
                ' bolts, Exit Select leaves the inner Select with that thickness and a message;
                ' without them it becomes NullCh.
                Case Is = "TPL5"
                    ch1 = plx.rdsup.ep
                    Select Case Pcontinu
                        Case e_ColumnContinuity.COIFFE, e_ColumnContinuity.ACR
                            If plx.srxs.a > 0 Then r &= "Coupe poteau avec boulons ext sup mal gérée dans Xsteel" & cr : Exit Select
                            ch1 = NullCh
                        Case e_ColumnContinuity.CONTINU : ch1 = plx.rdsup.ep
                    End Select
                Case Is = "TPL2" : ch1 = plx.rdinf.ep
                Case Is = "TPL1" : ch1 = plx.e
                Case Is = "TPL6"
                    Select Case Pcontinu
                        Case e_ColumnContinuity.COIFFE, e_ColumnContinuity.ACR
                            ' TPL6 takes the upper stiffener thickness only for COIFFE or ACR when
                            ' srxs.n is 0, otherwise NullCh.
                            ch1 = IIf(plx.srxs.n = 0, plx.rdsup.ep, NullCh)
                        Case e_ColumnContinuity.CONTINU
                            ch1 = NullCh
                    End Select
                Case Is = "BPL1" : ch1 = plx.b
                Case Is = "TPL7" : ch1 = plx.ers
                Case Is = "BDIST1" : ch1 = "0"
                ' E2 is "20" with a lower flange reinforcement (ers above 0), else "10".
                Case Is = "E2" : If plx.ers > 0 Then ch1 = "20" Else ch1 = "10"
                Case Is = "E1"
                    If plx.srxs.a > 0 Then
                        If plx.rxs.e > 0 Then ch1 = plx.rxs.b Else ch1 = plx.srxs.a + 1.5 * plx.bou.DiaTrou
                    Else
                        ch1 = "10'"
                    End If
                Case Is = "NB2" : ch1 = "0"
                Case Is = "NB" : ch1 = Nb
                Case Is = "LBTYP" : ch1 = "1"
                Case Is = "LBA" : ch1 = Int(trax.tf / Math.Cos(ang / 180 * 3.14159265358979) + d(1, 2))
                Case Is = "LBD"
                    ch1 = ""
                    For i = 2 To Nb : ch1 &= " " & CShort(d(i - 1, 1) - d(i, 1)) : Next
                Case Else : ExportXST_EncCMN(ord, ch1)
            End Select
            RemplaceComma(ch1)
            PrintLine(nuout, prop & " " & ch1)
        End While

    End Sub


    ''' <summary>
    ''' Base-plate macro 1004 or 1014: dimensions come from qval row 2, scaled by 10 and held as
    ''' Short, and there is no Case Else, so unmatched keys keep their template values.
    ''' </summary>
    Sub ExportXST_Pied(ByRef nom As String, ByRef nuIN As Short, ByRef nuout As Short, ByRef restriction As String)

        Dim Navant As Short
        Dim prop As String = ""
        Dim Ha As Short = qval(2, 1) * 10
        Dim ha_tube As Short = qval(2, 2) * 10
        Dim Lp As Short = qval(2, 3) * 10
        Dim lb As Short = qval(2, 21) * 10
        ' Bolt total from three groups of qval entries: qval(2,8)=2, qval(2,9)=2 and the others 0
        ' give 8.
        Dim Nbou As Short = 2 * qval(2, 8) * qval(2, 9) + 2 * qval(2, 13) * qval(2, 14) + qval(2, 18) * qval(2, 19)
        Dim eps As Short = qval(2, 50) * 10
        Dim hps As Short = qval(2, 49) * 10
        Dim ete_inf As Short = qval(2, 44) * 10
        Dim hte_inf As Short = qval(2, 43) * 10
        Dim BPL2, posage As Short
        ' BPL2 is set only when eps is positive and stays 0 otherwise: ha_tube=400, poto.b=200,
        ' ete_inf=20 give 80.
        If eps > 0 Then BPL2 = (ha_tube - poto.b - 2 * ete_inf) / 2
        Dim NullCh As String = VB6.Format(-2147483648.0, "")
        restriction = ""
        ' posage is 2 with a lower plate (ete_inf above 0) and 0 otherwise; it is written as
        ' ATAB1.
        If ete_inf > 0 Then posage = 2
        If don2.R_Art.txtrv > 0 Then
            restriction = "Les raidisseurs d'ame des pieds de poteaux articulés ne sont pas récupérés dans XSTEEL" & cr
        End If
        While Not EOF(nuIN)
            Input(nuIN, prop)
            prop = Trim(prop)
            Dim pos As Short = InStr(prop, " ")
            Dim ch As String = Trim(Mid(prop, pos))
            prop = Trim(Left(prop, pos))
            pos = InStr(prop, ".")
            Dim ord As String = UCase(Mid(prop, pos + 1))
            Select Case ord
                Case ""
                Case Is = "SAVEAS_FILE" : ch = nom
                Case Is = "ATAB1" : ch = VB6.Format(posage)
                Case Is = "ATAB2" : If eps > 0 Then ch = "1" Else ch = "0"
                ' ADIST1 and PROF need both qval(2,33) and qval(2,34) non-zero; otherwise NullCh
                ' and an empty quoted name are written.
                Case Is = "ADIST1" : If qval(2, 33) = 0 Or qval(2, 34) = 0 Then ch = NullCh Else ch = qval(2, 34) * 10
                Case Is = "PROF" : If qval(2, 33) = 0 Or qval(2, 34) = 0 Then ch = Chr(34) & Chr(34) Else ch = "HEA" & VB6.Format(qval(2, 35) * 10)
                Case Is = "MAT", "MAT1" To "MAT4" : ch = Chr(34) & "E" & Plats_sigmaAdm & Chr(34)
                ' Half the overhang of the plate beyond the column depth, negated: Ha=500,
                ' poto.h=300 give -100; BPL1 gives 100 and BJ1 50.
                Case Is = "E1", Is = "E2" : ch = -(Ha - poto.h) / 2 '! suivant le type de pieds (r,1)
                Case Is = "TPL1" : ch = CStr(Lp)
                Case Is = "TPL5" : ch = pied.PRE_e * 10
                Case Is = "NB"
                    If Nbou > 0 Then
                        ' Without bolts "0"; not BL2_encas gives "1"; BL2_encas gives "2" when the
                        ' first or second group is used, else "1".
                        If BL2_encas = False Then ch = "1" Else If qval(2, 8) > 0 Or qval(2, 13) > 0 Then ch = "2" Else ch = "1"
                    Else
                        ch = "0"
                    End If
                ' NW is "2" when not BL2_encas; with BL2_encas it is the count of the first group
                ' found in the order qval(2,8), 13, 18.
                Case Is = "NW"
                    If Nbou > 0 Then
                        If BL2_encas = False Then
                            ch = "2"
                        Else
                            If qval(2, 8) > 0 Then
                                ch = qval(2, 9)
                            ElseIf qval(2, 13) > 0 Then
                                ch = qval(2, 14)
                            ElseIf qval(2, 18) > 0 Then
                                ch = qval(2, 19)
                            End If
                        End If
                    Else
                        ch = "0"
                    End If
                ' Without bolts RW is half of ha_tube; with bolts it is the edge distance of the
                ' first group found in the same order.
                Case Is = "RW1", Is = "RW2"
                    If Nbou > 0 Then
                        If qval(2, 8) > 0 Then
                            ch = qval(2, 11) * 10
                        ElseIf qval(2, 13) > 0 Then
                            ch = qval(2, 16) * 10
                        ElseIf qval(2, 18) > 0 Then
                            ch = qval(2, 21) * 10
                        End If
                    Else
                        ch = ha_tube / 2
                    End If
                Case Is = "LBD"
                    If Nbou > 0 Then
                        If qval(2, 8) > 0 Then
                            ch = Ha - qval(2, 10) * 10 * 2
                        ElseIf qval(2, 13) > 0 Then
                            ch = Ha - qval(2, 15) * 10 * 2
                        End If
                    Else
                        ch = ""
                    End If
                ' Four bolts across: ha_tube=400, qval(2,11)=5, qval(2,12)=10 give Navant=200 and
                ' "200 100 200"; three give "2*" plus half the span; any other count keeps the
                ' template value.
                Case Is = "LWD"
                    If Nbou > 0 Then
                        If qval(2, 8) > 0 Then
                            Select Case qval(2, 9)
                                Case 4
                                    Navant = ha_tube - qval(2, 11) * 10 * 2 - qval(2, 12) * 10
                                    ch = Navant & " " & qval(2, 12) * 10 & " " & Navant
                                Case 2
                                    ch = ha_tube - qval(2, 11) * 10 * 2
                                Case 3
                                    ch = "2*" & (ha_tube - qval(2, 11) * 10 * 2) / 2
                            End Select
                        ElseIf qval(2, 13) > 0 Then
                            Select Case qval(2, 14)
                                Case 4
                                    Navant = ha_tube - qval(2, 16) * 10 * 2 - qval(2, 17) * 10
                                    ch = Navant & " " & qval(2, 17) * 10 & " " & Navant
                                Case 2
                                    ch = ha_tube - qval(2, 16) * 10 * 2
                            End Select
                        ElseIf qval(2, 18) > 0 Then
                            ch = ha_tube - lb * 2
                        End If
                    Else
                        ch = ""
                    End If
                ' Without bolts the bolt keys fall back to "2", "8.8" and "20".
                Case Is = "TOLERANCE"
                    If Nbou > 0 Then ch = qval(2, 26) - qval(2, 5) Else ch = "2"
                Case Is = "SCREWDIN"
                    If Nbou > 0 Then ch = qval(2, 6) Else ch = "8.8"
                Case Is = "DIAMETER"
                    If Nbou > 0 Then ch = qval(2, 5) Else ch = "20"
                ' HPL2 is NullCh unless BL2_encas with a positive eps; HPL1 follows the same rule
                ' with ete_inf.
                Case Is = "HPL2" : ch = NullCh : If BL2_encas And eps > 0 Then ch = hps '! pb suivant le type de pied (r,1)
                Case Is = "BPL2" : ch = BPL2
                Case Is = "BPL1" : ch = (Ha - poto.h) / 2 ' si pied amp
                Case Is = "BJ1" : ch = (Ha - poto.h) / 4
                Case Is = "BJ2" : ch = BPL2 / 2
                Case Is = "TPL3" : ch = eps
                Case Is = "TPL2" : ch = ete_inf
                Case Is = "HPL1" : ch = NullCh : If BL2_encas And ete_inf > 0 Then ch = hte_inf '! pb suivant le type de pied (r,1)


            End Select
            RemplaceComma(ch)
            PrintLine(nuout, prop & " " & ch)
        End While
    End Sub
End Module
