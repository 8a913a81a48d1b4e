Partial Friend Class Main_Renamed
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
        COMMUN.initializeImage(graph)
    End Sub
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Dim nFicStd(20) As Short
    Dim LstFicStd(20, 20) As String
    Public WithEvents mnuNewPouPou As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNewEncPouPot As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNewEncPotPou As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNewEnc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuGen07_défaut As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuENCAS_PouPou_NUL As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuENCAS_PouPou_ImportBL1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnusENCAS_PouPou As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuGen08_défaut As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnusENCAS_PouPot As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnusENCAS As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNewPiedART As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNewPiedENC As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNewPied As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuGen12_défaut As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNEW12 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuGen13_défaut As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNEW13 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuGen14_défaut As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNEW14 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnusNewPIEDS As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNewArtPotPou As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNewArtPouPot As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNewArtPouPou As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuGen03_défaut As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNew3 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNew41_inf As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNew42 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNewT_L As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuGen09_défaut As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnusAtt09 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuGen10_défaut As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnusAtt10 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuGen11_défaut1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuGen11_défaut2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuGen11_défaut3 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnusAtt11 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents att05_mnudéfaut1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents att05_défaut2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuNewAtt5_std_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNewAtt5 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnus2new12_defaut As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnu2Gen12_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnus2new12 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnus2new13_defaut As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnus2new13 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnus2new14_defaut As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnus2new14 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNewT_tube As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNewAtt6_Default As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNouveau_Eclisse As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFicNew As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuOUVRIR_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFicOLD As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuSAUVER_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnusSAUVER As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNUL1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuNewOutils_PLAQ_EFP As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNewOutils_PLAQ_PRS As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNewTools_PlatineMN As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNewTool16 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNewTools_VerifBou As System.Windows.Forms.ToolStripMenuItem
#End Region

End Class
