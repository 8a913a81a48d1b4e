Imports VB = Microsoft.VisualBasic
Imports IxveLin.COMMUN
Partial Module BL07_Module_EncPouPou

 Partial Public Structure t07_Poutre

  ''' <summary>
  ''' Upper bound 100 gives 101 entries, like BOUinf and BouAxe.
  ''' </summary>
  <VBFixedArray(100)> Dim BOUsup() As t07_bouCAL
  ''' <summary>
  ''' A structure cannot declare a parameterless Sub New: this one gives the arrays their declared
  ''' sizes and the bolt stiffeners their points, so a new beam can be filled and copied at once.
  ''' </summary>
  Public Sub New(ByVal dummy As Integer)
    ReDim Aile(6) : ReDim Ame(7) : ReDim AileCAL(6)
    ReDim BOUsup(100) : ReDim BOUinf(100) : ReDim BouAxe(100)
    RenBouExtSup = New t07_RenBouExt(0)
    RenBouExtInf = New t07_RenBouExt(0)
  End Sub
  ''' <summary>
  ''' Copies field by field instead of plain assignment, because assigning the structure would leave
  ''' both copies sharing the same Aile, Ame, AileCAL and bolt arrays. Every array of val must be
  ''' allocated, since UBound on an unallocated array raises an exception.
  ''' </summary>
  Public Sub setFrom(val As t07_Poutre)
    Me.sec = val.sec
    Me.Ha_fin = val.Ha_fin
    Me.TypPou = val.TypPou
    Me.SecPosY = val.SecPosY
    Me.SecDy = val.SecDy
    Me.numat = val.numat
    Me.nurev = val.nurev
    Me.PENTE = val.PENTE
    Me.ang = val.ang
    Me.lng_Ini = val.lng_Ini
    Me.lng = val.lng
    Me.FinDx = val.FinDx
    Me.FinDy = val.FinDy
    Me.FinX = val.FinX
    Me.FinY = val.FinY
    Me.PlaPlan = val.PlaPlan
    Me.L_epure = val.L_epure
    Me.L_axePOU = val.L_axePOU
    Me.RenAileSup = val.RenAileSup
    Me.RenAileInf = val.RenAileInf
    ' Copied through the type's own setFrom, not by assignment like the wing reinforcements above.
    Me.RenBouExtSup.setFrom(val.RenBouExtSup)
    Me.RenBouExtInf.setFrom(val.RenBouExtInf)
    Me.JarretSup = val.JarretSup
    Me.JarretInf = val.JarretInf
    Me.DO4_nueltAME = val.DO4_nueltAME
    Me.DO4_nueltAIL = val.DO4_nueltAIL
    Me.NbAile = val.NbAile
    Me.NbCal = val.NbCal
    Me.NbAme = val.NbAme
    Me.derNDXaile = val.derNDXaile
    Me.NbAileCAL = val.NbAileCAL
    Me.PIVsup = val.PIVsup
    Me.PIVinf = val.PIVinf
    Me.PIV_hp = val.PIV_hp
    Me.a = val.a
    Me.NcAdm = val.NcAdm
    Me.Nadm91 = val.Nadm91
    Me.Nadm91_f1 = val.Nadm91_f1
    Me.Nadm91_f2 = val.Nadm91_f2
    Me.Nmax91_numax = val.Nmax91_numax
    ' ReDim drops the old contents and sizes the target to the source's upper bound, so the copy
    ' keeps val's size even if it differs from the declared fixed size.
    ReDim Me.Aile(UBound(val.Aile))
    For i As Integer = 0 To UBound(val.Aile)
      ' t07_Aile is a structure, so each element assignment copies its value fields.
      Me.Aile(i) = val.Aile(i)
    Next
    ReDim Me.Ame(UBound(val.Ame))
    For i As Integer = 0 To UBound(val.Ame)
      Me.Ame(i) = val.Ame(i)
    Next
    ReDim Me.AileCAL(UBound(val.AileCAL))
    For i As Integer = 0 To UBound(val.AileCAL)
      Me.AileCAL(i) = val.AileCAL(i)
    Next
    ReDim Me.BOUsup(UBound(val.BOUsup))
    For i As Integer = 0 To UBound(val.BOUsup)
      Me.BOUsup(i) = val.BOUsup(i)
    Next
    ReDim Me.BOUinf(UBound(val.BOUinf))
    For i As Integer = 0 To UBound(val.BOUinf)
      Me.BOUinf(i) = val.BOUinf(i)
    Next
    ReDim Me.BouAxe(UBound(val.BouAxe))
    For i As Integer = 0 To UBound(val.BouAxe)
      Me.BouAxe(i) = val.BouAxe(i)
    Next
  End Sub
 End Structure ' t07_Poutre





  Structure t07_Barres
    Dim PouD As t07_Poutre
    Dim PouG As t07_Poutre
    Dim FinMode As e07_FinPouMode
    Dim ModePouG As Short ' 2 = simpleG , 1 = doubleG
    Dim dirPLA As Short
    Dim angPLA As Single
    Public Sub setFrom(val As t07_Barres)
      ' Each beam goes through its own setFrom so its arrays are copied, not shared with val.
      Me.PouD.setFrom(val.PouD)
      Me.PouG.setFrom(val.PouG)
      Me.FinMode = val.FinMode
      Me.ModePouG = val.ModePouG
      Me.dirPLA = val.dirPLA
      Me.angPLA = val.angPLA
    End Sub
  End Structure ' t07_Barres

  Public Enum e07_PA_typ
    ''' <summary>
    ''' Zero value, so a t07_PA left uninitialised has typ PA_Nul.
    ''' </summary>
    PA_Nul = 0
    PA_Poutre
    PA_Platine
    PA_aile
    PA_Boulon
    PA_Epure
  End Enum
  Public Enum e07_BOU_type
    ''' <summary>
    ''' First member is 0, which is the value of type in a new t07_bouCAL.
    ''' </summary>
    e07_BOU_Inconnu
    e07_BOU_Extérieur
    e07_BOU_Intérieur
    e07_BOU_Central
  End Enum
  Public Enum e07_Bou_RepartMode
    a07_BouRepartMode_DistCst
    a07_BouRepartMode_NbBou
    a07_BouRepartMode_DistMax
    a07_BouRepartMode_LstDist
    a07_BouRepartMode_LstX
  End Enum

  Public Structure t07_PA
    Dim X As Single ' X Homologue de la Poutre ou X Absolu
    Dim p As Math2d.POINT2D
    Dim typ As e07_PA_typ
    Dim num As Byte ' sur 1 octet
    Dim ndx As Byte
    Dim PosH As e_PosH
    Dim PosV As e_PosV
  End Structure


  Public Structure t07_Aile
    Dim e, es, b As Single
    Dim Xaxe, Xsup, Xinf As Single
    Dim cal As Boolean
    Dim ren, ren_ajouté As Boolean
    Dim Lsup, Laxe, Linf As Math2d.T_line2d
    Dim CDeb, CFin As Boolean
    Dim ang, fy, Esoud_sup, Esoud_inf As Single
    Dim Collision As Boolean
    Dim nuWLD_sup_d, nuWLD_sup_g, nuWLD_inf_d, nuWLD_inf_g As Byte
    Dim txRDM As Single

    Dim nuBOU_ext, nuBOU_int As Byte
  End Structure

  Public Structure t07_Ame
    Dim e As Single
    Dim Lsup, Linf As Math2d.T_line2d
    Dim Xsup, Xaxe, Xinf As Single
    Dim CDeb, CFin As Boolean ' Edition Jarret DEbut / Fin ?
    Dim fy, Esoud As Single
    Dim Collision As Boolean
    Dim nuWLD_g, nuWLD_d As Byte
    Dim txRDM As Single ' taux moyen de travail de l'âme

  End Structure

  Public Structure t07_bouCAL
    Dim type As e07_BOU_type
    Dim nuAilCAL As Short
    Dim dAILE, dAME, Y, Ni As Single
    Dim Ni_F0, Ni_F1, Ni_F2 As String ' uniquement pour l'affichage/impressions
    Dim reduc As Single
  End Structure

  Public Enum e07_RenAile_Typ
    RenAile_Typ_Ajouter
    RenAile_Typ_Remplacer
  End Enum

  Public Structure t07_RenAile
    Dim typ As e07_RenAile_Typ
    Dim e_ini, e, b_ini, b, L_ini, l As Single
    Dim numat_ini As Short
    Dim numat As Byte
  End Structure

  Public Enum e07_TypPou
    ''' <summary>
    ''' Zero value, so a new beam is constant-section; Ha_fin only matters for e07_TypPou_Var.
    ''' </summary>
    e07_TypPou_Cst
    e07_TypPou_Var
  End Enum

  Public Structure t07_pivot
    Dim X, ea, hc As Single
    Dim hc_f1, hc_f2 As String
    Dim ac, es, b As Single
    Dim nuAILE, nuAME As Short
    Dim NcAdm As Single
    Dim NcAdm_f1, NcAdm_f2 As String
    Dim somN1ini, somN1cal As Single
    Dim MzRES As Single
    Dim MzCAL As Single
    Dim MzCAL_numax As Short
    Dim LimGdHaut_Href As Single
    Dim LimGdHaut_On As Boolean
  End Structure


  Public Structure t07_AffPA
    Dim PlanJ As Boolean
    Dim PlanG As Boolean
    Dim PlanD As Boolean
    Dim Aile As Boolean
    Dim AxeAile As Boolean
    Dim pou As Boolean
    Dim AxePou As Boolean
    Dim pla As Boolean
    Dim bou As Boolean
    Dim Epure As Boolean
    Dim nu As Boolean
    Dim xg As Boolean
    Dim yg As Boolean
    Dim xl As Boolean
    Dim nuAILE As Boolean
    Dim dimAILE As Boolean
    Dim Used As Boolean
  End Structure

  Public Structure t07_Bou
    Dim nugrp As Short
    Dim IndeX As Short
    Dim X As Single
    Dim iPA As Short
    Dim Collision As Boolean
  End Structure

  ''' <summary>
  ''' In the order of cmbFinMode's items ("Angle", "Dx+Dy", "X+Y", "Pente"): the form stores the
  ''' item index and the FIN_MODE line of a saved file holds that number.
  ''' </summary>
  Public Enum e07_FinPouMode
    FinPouMode_AngLng
    FinPouMode_DxDy
    FinPouMode_XY
    FinPouMode_PenteLng
  End Enum

  ''' <summary>
  ''' Left-beam mode of a07_BAR.ModePouG, as the SYMV, COLIN and NO_SYMV keywords of a saved file
  ''' set it, and as cmbPouG lists it (2 = a left beam of its own).
  ''' </summary>
  Public Enum ModePou
    Symetrique = 0
    Colineaire = 1
    NonSymetrique = 2
  End Enum

  ''' <summary>
  ''' Limit on the lever arm of the bolts far from the pivot (a07_VAL.LimGdHaut), in the order of
  ''' cmbLIM_GdHaut: none, NF P22-460, CTICM 97.
  ''' </summary>
  Public Enum e07_LimGdHaut
    e07_sans_limitation = 0
    e07_CM66 = 1
    e07_Eurocode = 2
  End Enum

  ''' <summary>
  ''' Value of a field that holds nothing yet: a node coordinate not placed, a clearance not given
  ''' (the TOL line is then left out of the file).
  ''' </summary>
  Public Const CST_RIEN As Single = -2147484

  ''' <summary>
  ''' A number as a connection file holds it: decimal point whatever the locale, as ChgComma writes.
  ''' </summary>
  Private Function SDec(ByVal v As Single) As String
    SDec = ChgComma(CStr(v))
  End Function

  Public Enum e07_TypJarret
    ''' <summary>
    ''' Zero value, so a new t07_Jarret has no haunch.
    ''' </summary>
    JarretAucun
    JarretAuto
    JarretAutre
  End Enum

  Public Structure t07_Jarret
    Dim typ As e07_TypJarret
    Dim lng, hdeb_ini, hdeb As Single
    Dim hfin_ini As Single
    Dim hfin As Single
    Dim sec As t_section ' Utile pour JarretAuto , section 
  End Structure '  t07_Jarret

End Module
