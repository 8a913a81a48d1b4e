Option Strict Off
Option Explicit On

Imports System.Math

Partial Module BL04_module_AttCORN_Gousset

	''' <summary>
	''' As a Structure, a copy is made on every assignment, so edit the element in place, not a
	''' copy. In a new instance the String fields are Nothing, not empty.
	''' </summary>
	Public Structure t_GussetFailureLine
        Dim P As Math2d.point2D '--- point de départ

        '--- lignes de rupture géométrique
        Dim Lng As Single
        Dim Ang As Single

        '--- pour Cisaillement de bloc
        Dim d As Single '      --- dec
		''' <summary>
		''' Each value has two strings with its factor breakdown as text. Rewrite them whenever the
		''' number changes, or the shown breakdown will not match it.
		''' </summary>
		Dim d_f1 As String '   --- décomposition de la longueur 
		Dim d_f2 As String '      en facteurs (valeur numérique)
		Dim F As Single '      --- force tranchante
		Dim F_f1 As String '   --- décomposition de la longueur 
		Dim F_f2 As String '      en facteurs (valeur numérique)
		Dim Anet As Single '   --- aire nette 
		Dim An_f1 As String '  --- décomposition de la longueur 
		Dim An_f2 As String '     en facteurs (valeur numérique)

		'--- pour Cisaillement d'arrachement
		Dim Sxx As Single '    --- aire sur bord axial 
		Dim Sxx_f1 As String '  --- décomposition de l'aire en facteur ds fluxus
		Dim Sxx_f2 As String
		Dim Sxy As Single '    --- aire sur bord latéral 
		Dim Sxy_f1 As String '  --- décomposition de l'aire en facteur ds fluxus
		Dim Sxy_f2 As String
	End Structure

	Public Structure t_bl4_bou '_____ Boulonnerie _____
        ''' <summary>
        ''' Short holds whole numbers only, so a fractional diameter cannot be stored here.
        ''' </summary>
        Dim diabou As Short '      --- Diamètre du boulon  
        Dim pince1 As Single ' --- pince verticale
        Dim nbre As Short '        --- nbre de boulon dans le gousset 
        Dim ecart As Single  '    --- écartement entre boulons 
		Dim pince2 As Single '     --- pince horizontale (PREStab)
		Dim NuQual As Short '      --- Qualité du boulon (ex: 4.5)
		Dim trusq As Single '     --- Cissaillement d'un boulon BOI11-Pt 3.3.2.2.2(T18) 

		'--- déduction du dia de coupe à partir du réglage dans le menu options
		Dim DiaTrou As Single
	End Structure

	''' <summary>
	''' Zero in every field until the capacities are computed.
	''' </summary>
	Public Structure t_bl4_bou_res
		'--- capacités isolées des boulons
		Dim L_NpRd As Single '    --- Traction des boulons (Np,Rd)
		Dim L_NuRd As Single '    --- Pression diamétrale     (Nu,Rd)
		Dim L_txtrv As Single '    --- cisaillement des boulons sur chaque ligne

		'--- résultats pour l'ensemble des boulons 
		Dim NbBou As Short '       --- Nombre de boulons
		Dim B_surf As Single '    --- Capacité par surface (Bearing)
		Dim B_txtrv_Pdia_G As Single  '--- .. par cisaillement dans le groupe
		Dim B_txtrv_Pdia_L As Single  '--- .. par cisaillement sur chaque ligne
		Dim B_txtrv_max As Single  '--- cumul des cisaillements maximaux dans le groupe
		Dim B_txtrv_cis As Single  '--- capacité au cis. des boulons (plans multiples)
		Dim G_txtrv_max As Single  '--- cumul des cisaillements maximaux dans le groupe   
		Dim Max_TxTrv As Single '  --- max des cisaillements de toutes les lignes (AISC-Spec A-J4)
	End Structure

End Module
