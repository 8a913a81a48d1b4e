Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Module COMMUN








   '==> Vrai si Format(1.1) donne 1,1


   '==> Advance Design

   '==> Melody











   Sub init()
      Dim DriveLetter As String
      Dim DriveLetter2 As String
      Dim ll As Integer
      Dim K As Integer
      Dim Value As String

      BasicColors_Init()

      MnuDer_DerSav = 1
      DimZoomMini = IIf(rac = "RL", 0.025, 0.25)

      If DecimalSeparatorPointOnly Then
         Do While InStr(VB6.Format(1.1), ",") <> 0
            Value = "Le séparateur décimal est actuellement la virgule !!!!" & cr & _
                    cr & "Pour utiliser " & Prog & ", il faut OBLIGATOIREMENT configurer le point comme séparateur décimal:" & _
                    cr & cr & "  menu Démarrer/Paramètres/Panneau de configuration," & _
                    cr & "  icone Paramètres régionaux," & _
                    cr & "  onglet Nombre."

            If MsgBox(Value, vbRetryCancel) = vbCancel Then End
         Loop
      Else
         Do
            Value = Mid(VB6.Format(1.1), 2, 1)
            If Value = "," Or Value = "." Then Exit Do Else Value = "Le séparateur décimal ne peut être que le point ou la virgule !!!!"
            If MsgBox(Value, vbRetryCancel) = vbCancel Then End
         Loop
      End If
      DecimalSeparatorIsComma = InStr(VB6.Format(1.1), ",") > 0

      dRESOURCE = dprg
      If DirectoryOK(dprg + "resource", False) Then dRESOURCE = dprg + "resource\"

      dHELP = dRESOURCE

      NomFicPrinter = dtrv + "PRINTER.TXT"

      If (sys(27) And 1) > 0 Then Exit Sub

      t = Chr(9)
      cr = Chr(13) + Chr(10)

      dtrv = Environ$("TEMP")
      If dtrv = "" Then
         dtrv = dprg
      Else
         Value = Right$(dtrv, 1)
         If (Value <> ":") And (Value <> "\") Then dtrv = dtrv + "\"
      End If

      NomFicPrinter = dtrv + "PRINTER.TXT"

      ll = -&H7FFFFFFF '(HKEY_CURRENT_USER)

      AD_PublicRelease = "4.1"
      AD_WelvidexRelease = "4.1"
      AD_Folder = ""
      GetKeyValue(ll, "SOFTWARE\Welvidex\Advance Design " & AD_WelvidexRelease, "FilesDirectory", AD_Folder)

      AD_FullName = ""
      If AD_Folder > "" Then
         AD_FullName = AD_Folder & "\Bin\AdvanceDesign.exe"
         If My.Computer.FileSystem.FileExists(AD_FullName) = False Then AD_FullName = ""
      End If

      GARBERO_Release = ""
      GetKeyValue(ll, "SOFTWARE\Welvidex\GARBERO Platform\MELODY_2000", "CurrentGARBERORelease", GARBERO_Release)
      GARBERO_ExeFolder = ""
      GetKeyValue(ll, "SOFTWARE\Welvidex\GARBERO Platform\MELODY_2000", "CurrentGARBEROExeFolder", GARBERO_ExeFolder)

      If GARBERO_Release = "" Then
         ll = -&H7FFFFFFE '(HKEY_LOCAL_MACHINE)
         GetKeyValue(ll, "SOFTWARE\Welvidex\GARBERO Platform\MELODY_2000", "CurrentGARBERORelease", GARBERO_Release)
         GetKeyValue(ll, "SOFTWARE\Welvidex\GARBERO Platform\MELODY_2000", "CurrentGARBEROExeFolder", GARBERO_ExeFolder)
      End If

      If GARBERO_ExeFolder = "" Then
         ll = -&H7FFFFFFE '(HKEY_LOCAL_MACHINE)
         Value = ""
         GetKeyValue(ll, "SOFTWARE\Welvidex\GARBERO Platform\MELODY_2000", "Path", Value)

         DriveLetter2 = Right$(Value, 1)
         If (DriveLetter2 <> ":") And (DriveLetter2 <> "\") And (Value > "") Then Value = Value + "\"

         For K = 1 To 2
            If My.Computer.FileSystem.FileExists(Value + "SES.EXE") Then GARBERO_ExeFolder = Value : GoTo GARBERO_ExeFolder_OK
            Value = Value + "bin\"
         Next K
      End If
GARBERO_ExeFolder_OK:

      If GARBERO_ExeFolder = "" Then
         If StrLeft(GARBERO_Release, "V18", False) Then
            For K = 1 To 2
               DriveLetter = "C:"
               If K = 2 Then DriveLetter = "D:"
               Value = DriveLetter + "\WELVIDEX\GARBERO2010\BIN\"
               If My.Computer.FileSystem.FileExists(Value + "SES.EXE") Then GARBERO_ExeFolder = Value : Exit For
            Next K
         End If

         If StrLeft(GARBERO_Release, "V19", False) Then
            For K = 1 To 2
               DriveLetter = "C:"
               If K = 2 Then DriveLetter = "D:"
               Value = DriveLetter + "\WELVIDEX\GARBERO2011\BIN\"
               If My.Computer.FileSystem.FileExists(Value + "SES.EXE") Then GARBERO_ExeFolder = Value : Exit For
            Next K
         End If


      End If

      If GARBERO_ExeFolder = "" Then
         For K = 1 To 2
            DriveLetter = "C:"
            If K = 2 Then DriveLetter = "D:"
            Value = DriveLetter + "\WELVIDEX\" + GARBERO_Release + "\BIN\"
            If My.Computer.FileSystem.FileExists(Value + "SES.EXE") Then GARBERO_ExeFolder = Value : GoTo GARBERO_ExeFolder_OK2
         Next K
      End If

GARBERO_ExeFolder_OK2:
      Value = Right$(GARBERO_ExeFolder, 1)
      If (Value <> ":") And (Value <> "\") And (GARBERO_ExeFolder > "") Then GARBERO_ExeFolder = GARBERO_ExeFolder + "\"

      ll = -&H7FFFFFFF '(HKEY_CURRENT_USER)

      If miseaupoint Then
         dSTANDARD = "C:\Melody.NET\standards\"
      Else
         GetKeyValue(ll, "SOFTWARE\Welvidex\GARBERO Platform\" & GARBERO_Release, "StandardsStudy", dSTANDARD)
         If (dSTANDARD = "") Or (Called = e_Called.CalledBy_AS) Then dSTANDARD = dprg
      End If

      GetKeyValue(ll, "SOFTWARE\Welvidex\GARBERO Platform\" & GARBERO_Release, "DefaultStudy", GARBERO_DefaultStudy)
      GetKeyValue(ll, "Software\Welvidex\Advance Design " & AD_WelvidexRelease & "\ModelSettings", "MelodyStandards", AD_dSTANDARD)

      If Called = e_Called.CalledBy_AD And rac = "BL" And AD_dSTANDARD > "" Then dSTANDARD = AD_dSTANDARD

      Value = Right$(dSTANDARD, 1)
      If (Value <> ":") And (Value <> "\") And (dSTANDARD > "") Then dSTANDARD = dSTANDARD & "\"

      ll = -&H7FFFFFFF '(HKEY_CURRENT_USER)
      GetKeyValue(ll, "SOFTWARE\Welvidex\GARBERO Platform\" & GARBERO_Release, "CurrentStudy", disc)
      KeepFirstExistingFolder(disc)
      Value = Right$(disc, 1)
      If (Value <> ":") And (Value <> "\") And (Value <> "/") And (disc > "") Then disc = disc & "\"

      sys(27) = sys(27) Or 1

      Titre_Graphiq = GCfgStr(Prog, "OPT.GRA.TITRE", "", False)

      'unité de travail
      On Error GoTo L2
L0:
      HISTORIC_init()

      On Error GoTo L3
L1:
      If rac = "ML" Or rac = "JV" Or rac = "MB" Then OpenFicPara()

      On Error GoTo 0

      Langue_Interface.Value = FRANCAIS
      Langue_Edition.Value = FRANCAIS
      GARBERO_Country = e_Country.France

      If GARBERO_Release > "" Then
         If GetKeyValue(ll, "SOFTWARE\Welvidex\GARBERO Platform\" & GARBERO_Release, "Country", Value) Then GARBERO_Country = Val(Value)

         GetKeyValue(ll, "SOFTWARE\Welvidex\GARBERO Platform\" & GARBERO_Release, "HMILanguage", Value)
         Dim Langue_i As W_SYSAPL_ILANGUE
         Langue_i = Val(Value)
         If Langue_i = 0 Then Langue_i = W_SYSAPL_ILANGUE.FRANCAIS

         Select Case Langue_i
            Case W_SYSAPL_ILANGUE.FRANCAIS
            Case Else
         End Select

         GetKeyValue(ll, "SOFTWARE\Welvidex\GARBERO Platform\" & GARBERO_Release, "DOCLanguage", Value)
         Dim Langue_e As W_SYSAPL_ILANGUE
         Langue_e = Val(Value)
         If Langue_e = 0 Then Langue_e = W_SYSAPL_ILANGUE.FRANCAIS

         Select Case Langue_e
            Case W_SYSAPL_ILANGUE.FRANCAIS
            Case Else
         End Select

         GetKeyValue(ll, "SOFTWARE\Welvidex\GARBERO Platform\" & GARBERO_Release, "Resource", Value)
         If Value > "" Then Remplace(Value, "Resource", "Bin", -1) : dHELP = Value + "\"

         GetKeyValue(ll, "SOFTWARE\Welvidex\GARBERO Platform\" & GARBERO_Release, "Viewer", RTF_Editor)
      End If

      If Module_uses_EC1 Then init_CODEclimatic(ll)
      If Module_uses_EC2 Then init_CODEconcrete(ll)
      If Module_uses_EC3 Then init_CODEsteel(ll)
      If Module_uses_EC8 Then init_CODEsismical(ll)

      SimulTempo_Time = GcfgSng("MELODY", "SEQDRAW.TEMPO", 2)

      GCfgLstInt("MELODY", "SEQDRAW.RTF.NBLIN", "1 1 1", SeqDraw_RTF_NbLine_Landscape, SeqDraw_RTF_NbLine_Portrait1, SeqDraw_RTF_NbLine_Portrait2)

      SeqDrawPhases_OptionBase = GcfgSng("MELODY", "SEQDRAW.PHASES.OPTIONBASE", 0)

      Dim DefaultValue As Short = CShort(IIf(SteelCode = e_GARBEROSteelCode.EC, 1, 0))
      WizardCodes = GCfgInt(Prog, "WizardCodes", DefaultValue)

      If My.Computer.FileSystem.FileExists(RTF_Editor) = False Then RTF_Editor = ""
      If RTF_Editor = "" And Called = e_Called.CalledBy_AD Then
         GetKeyValue(ll, "Software\Welvidex\Advance Design " & AD_WelvidexRelease, "Viewer", Value)
         If Value > "" Then If My.Computer.FileSystem.FileExists(Value) Then RTF_Editor = Value
      End If

      Value = GCfgStr("PATH", "WORD", "", False)
      If Value > "" Then If My.Computer.FileSystem.FileExists(Value) Then RTF_Editor = Value

      If My.Computer.FileSystem.FileExists(RTF_Editor) = False Then
         Value = "C:\Program Files\Microsoft Office\Office\winword.exe"
         If My.Computer.FileSystem.FileExists(Value) Then RTF_Editor = Value
      End If

      Init_Langue_Interface(Langue_Interface.Value)

      Init_Langue_Edition(Langue_Edition.Value)

      If DXF_Export_Scale = 0 Then DXF_Export_Scale = 1
      If DXF_Export_Csize = 0 Then DXF_Export_Csize = DXF_Export_Scale

      AutoSavIni()

      If My.Computer.FileSystem.FileExists(dprg + "CACT-DXF.CFG") Then

         LectureDrvDxf()
         If ddxf > "" Then If (Right$(ddxf, 1) <> ":") And (Right$(ddxf, 1) <> "\") Then ddxf = ddxf + "\"

      End If

      lireder()

      Stats_Init()
      initCMN()
      initCMN_Tables()

      RTF_FileName = disc & Prog & ".RTF"

      iniLabelsUnités(MainForm)
      Exit Sub

L2:
      MsgBox("ERREUR UNITE DE TRAVAIL:" & dtrv)
      dtrv = ""
      Resume L0
L3:
      MsgBox("ERREUR UNITE DE STOCKAGE:" & disc)
      disc = ""
      Resume L1
   End Sub

   Sub initCMN_preferences()
      CmbDetail_CondensEX = GCfgInt("MELODY", "CMBdetail.CondensEX", -1)
   End Sub
End Module
