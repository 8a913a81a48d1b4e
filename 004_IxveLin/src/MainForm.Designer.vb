Partial Class MainForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        nFicStd = New Short(30) {}
        LstFicStd = New String(30, 20) {}
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
        COMMUN.initializeImage(graph)
    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Public WithEvents mnuNewPouPou As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNewEncPouPot As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNewEncPotPou As System.Windows.Forms.ToolStripMenuItem

    Public WithEvents mnuNewEnc As ToolStripMenuItem
    Public WithEvents mnuGen07_défaut As ToolStripMenuItem
    Public WithEvents mnuENCAS_PouPou_NUL As ToolStripSeparator
    Public WithEvents mnuENCAS_PouPou_ImportBL1 As ToolStripMenuItem
    Public WithEvents mnusENCAS_PouPou As ToolStripMenuItem
    Public WithEvents mnuGen08_défaut As ToolStripMenuItem
    Public WithEvents mnusENCAS_PouPot As ToolStripMenuItem
    Public WithEvents mnusENCAS As ToolStripMenuItem
    Public WithEvents mnuNewPiedART As ToolStripMenuItem
    Public WithEvents mnuNewPiedENC As ToolStripMenuItem

    Public WithEvents mnuNewPied As ToolStripMenuItem
    Public WithEvents mnuGen12_défaut As ToolStripMenuItem
    Public WithEvents mnuNEW12 As ToolStripMenuItem
    Public WithEvents mnuGen13_défaut As ToolStripMenuItem
    Public WithEvents mnuNEW13 As ToolStripMenuItem
    Public WithEvents mnuGen14_défaut As ToolStripMenuItem
    Public WithEvents mnuNEW14 As ToolStripMenuItem
    Public WithEvents mnusNewPIEDS As ToolStripMenuItem
    Public WithEvents mnuNewArtPotPou As ToolStripMenuItem
    Public WithEvents mnuNewArtPouPot As ToolStripMenuItem
    Public WithEvents mnuNewArtPouPou As ToolStripMenuItem

    Public WithEvents mnuGen03_défaut As ToolStripMenuItem

    Public WithEvents mnuNew3 As ToolStripMenuItem
    Public WithEvents mnuNew41_inf As ToolStripMenuItem
    Public WithEvents mnuNew42 As ToolStripMenuItem
    Public WithEvents mnuNewT_L As ToolStripMenuItem

    Public WithEvents mnuGen09_défaut As ToolStripMenuItem
    Public WithEvents mnusAtt09 As ToolStripMenuItem
    Public WithEvents mnuGen10_défaut As ToolStripMenuItem
    Public WithEvents mnusAtt10 As ToolStripMenuItem
    Public WithEvents mnuGen11_défaut1 As ToolStripMenuItem
    Public WithEvents mnuGen11_défaut2 As ToolStripMenuItem
    Public WithEvents mnuGen11_défaut3 As ToolStripMenuItem
    Public WithEvents mnusAtt11 As ToolStripMenuItem

    Public WithEvents att05_mnudéfaut1 As ToolStripMenuItem
    Public WithEvents att05_défaut2 As ToolStripMenuItem
    Public WithEvents _mnuNewAtt5_std_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNewAtt5 As ToolStripMenuItem
    Public WithEvents mnus2new12_defaut As ToolStripMenuItem
    Public WithEvents _mnu2Gen12_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnus2new12 As ToolStripMenuItem
    Public WithEvents mnus2new13_defaut As ToolStripMenuItem
    Public WithEvents mnus2new13 As ToolStripMenuItem
    Public WithEvents mnus2new14_defaut As ToolStripMenuItem
    Public WithEvents mnus2new14 As ToolStripMenuItem
    Public WithEvents mnuNewT_tube As ToolStripMenuItem

    Public WithEvents mnuNewSpliceJoint_Default1 As ToolStripMenuItem
    Public WithEvents mnuNouveau_Eclisse As ToolStripMenuItem
    Public WithEvents mnuFicNew As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuOUVRIR_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFicOLD As ToolStripMenuItem
    Public WithEvents _mnuSAUVER_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnusSAUVER As ToolStripMenuItem
    Public WithEvents mnuNUL1 As ToolStripSeparator
    Public WithEvents mnuNewOutils_PLAQ_EFP As ToolStripMenuItem
    Public WithEvents mnuNewOutils_PLAQ_PRS As ToolStripMenuItem
    Public WithEvents mnuNewTools_PlatineMN As ToolStripMenuItem
    Public WithEvents mnuNewTool16 As ToolStripMenuItem
    Public WithEvents mnuNewTools_VerifBou As ToolStripMenuItem
End Class
