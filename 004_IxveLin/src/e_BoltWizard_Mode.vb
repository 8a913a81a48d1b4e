''' <summary>
''' Placement of a bolt group relative to a beam, haunch or plate.
''' </summary>
Friend Enum e_BoltWizard_Mode As Integer
	BoltGroup_onBeam = 0
	BoltGroup_inBeam = 1
	BoltGroup_inHaunch = 2
	BoltGroup_underBeam = 3
	BoltGroup_inPlate = 4
End Enum
