Option Strict Off
Option Explicit On
Imports ML_FTEngine.FTEngineEC3eclaration
Imports TalbeTo.FT_CommonEC3
Imports ML_MEXECEngine.MEXECEngineEC3eclaration
Imports System.Security.Principal
Imports TalbeTo.FT_CommonEFFORT_cfg
Imports Microsoft.Win32
Imports System.Management

Partial Module COMMUN


#Region "Propriétés"

    Public Enum e_Country
        Canada = 4
        France = 5
        Madagascar = 11
    End Enum

    Public Structure Tcercle
        Dim mode As Byte
        Dim center As Tpoint
        Dim RAYON As Single
        Dim p1 As Tpoint
        Dim p2 As Tpoint
        Dim p3 As Tpoint
    End Structure

    Public Structure Tpoint
        Dim mode As Byte
        Dim x As Single
        Dim y As Single
        Dim nunoe As Short
    End Structure

    Public Structure Tdxf
        Dim Xmax As Single
        Dim Ymax As Single
        Dim Xmin As Single
        Dim Ymin As Single
        Dim Ncol As Short
        Dim Forma As Short
    End Structure

    ' TypeMatdLL
    Public Structure Tmat
        Dim e As Single
        Dim g As Single
        Dim d As Single
        Dim fy As Single
        Dim fu As Single
        Dim dil As Single
        ''' <summary>
        ''' The material kind uses e_MaterialType, where 0 is unknown and 69 is err.
        ''' </summary>
        Dim typ As e_MaterialType
        Dim col As Integer
        Dim nu As Short
        Dim prix As Single
        Dim EC3standard As EC3_STEEL_STANDARD
        Dim EC3code As EC3_MATERIAL_CODE
        Dim Mask As Boolean
    End Structure


    Public Structure Tpara
        ''' <summary>
        ''' Fixed widths are 5 + 70 + 20 + 2 = 97 characters per record.
        ''' </summary>
        <VBFixedString(5)> Dim n As String
        <VBFixedString(70)> Dim l As String
        <VBFixedString(20)> Dim v As String
        <VBFixedString(2)> Dim fin As String
    End Structure

    ''' <summary>
    ''' Field order left, top, right, bottom matches the Win32 RECT layout.
    ''' </summary>
    Public Structure RECT
        Dim left As Integer
        Dim top As Integer
        Dim right As Integer
        Dim bottom As Integer
    End Structure

    Public Structure message
        ''' <summary>
        ''' The VBFixedString widths set the record length used by the VB file functions. Changing a
        ''' width shifts every field after it.
        ''' </summary>
        <VBFixedString(3)> Public num As String
        <VBFixedString(1)> Public typ As String
        <VBFixedString(70)> Public txt As String
        <VBFixedString(2)> Public cr As String

        ''' <summary>
        ''' Structures cannot declare a parameterless constructor, so dummy only selects this one
        ''' and is ignored. It pads each field to its fixed width: 3 + 1 + 70 + 2 = 76 characters.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            num = Space(3)
            typ = Space(1)
            txt = Space(70)
            cr = Space(2)
        End Sub
    End Structure


    ''' <summary>
    ''' Field order matches the Win32 PROCESS_INFORMATION record, which is read by position.
    ''' </summary>
    Private Structure PROCESS_INFORMATION
        Dim hProcess As Integer
        Dim hThread As Integer
        Dim dwProcessID As Integer
        Dim dwThreadID As Integer
    End Structure

    ''' <summary>
    ''' Field order follows the Win32 STARTUPINFO record. Reordering or resizing a field changes the
    ''' layout passed by position.
    ''' </summary>
    Private Structure STARTUPINFO
        Dim cb As Integer
        Dim lpReserved As String
        Dim lpDesktop As String
        Dim lpTitle As String
        Dim dwX As Integer
        Dim dwY As Integer
        Dim dwXSize As Integer
        Dim dwYSize As Integer
        Dim dwXCountChars As Integer
        Dim dwYCountChars As Integer
        Dim dwFillAttribute As Integer
        Dim dwFlags As Integer
        Dim wShowWindow As Short
        Dim cbReserved2 As Short
        Dim lpReserved2 As Integer
        Dim hStdInput As Integer
        Dim hStdOutput As Integer
        Dim hStdError As Integer
    End Structure


#Region "Enumerations"


    Public Enum e_DispSelecMode
        Isolate = 0
        Add = 1
        Remove = 2
    End Enum

    Public Enum e_Direction
        None = 0
        x = 1
        y = 2
        z = 3
        unknown = 9
    End Enum

    Public Enum GRCG_CNV3D_DIRECTION
        X_PLUS = 0
        X_MOINS = 1
        Z_PLUS = 2
        Z_MOINS = 3
        ALL = 4
        unknown = 9
        ''' <summary>
        ''' WRONG is -1, outside the direction range 0 to 4. unknown is 9.
        ''' </summary>
        WRONG = -1
    End Enum

    Enum e_ExportUTI_AncienAttch
        AncienAttch_demander = 0
        Conserver_AncienAttch = 1
        Initialis_AncienAttch = 2
    End Enum


    Enum e_GARBEROSteelCode As Integer
        ''' <summary>
        ''' The codes for each standard are fixed values: steel uses 8 and 9, concrete 1 and 2, and
        ''' climatic 13 and 15. unknown is 0 in all three.
        ''' </summary>
        unknown = 0
        FR = 8
        EC = 9
    End Enum


    Enum e_GARBEROConcreteCode As Integer
        unknown = 0
        FR = 1
        EC = 2
    End Enum

    Enum e_GARBEROClimaticCode As Integer
        unknown = 0
        FR = 13
        EC = 15
    End Enum

    Enum e_EC1_NA As Integer
        GENERAL = 0
        FRANCE = 1
        ROMANIA = 2
        UK = 3
    End Enum

    Enum e_EC8_NA As Integer
        GENERAL = 0
        FRANCE = 1
        ''' <summary>
        ''' unknown is 99, well above the annex values.
        ''' </summary>
        unknown = 99
    End Enum

    ''' <summary>
    ''' Members take implicit values from 0, in declaration order, so reordering them changes what
    ''' each value means.
    ''' </summary>
    Enum e_EC8_coefPHI_mode
        auto
        toit
        corrélés
        indépendants
        imposed
    End Enum

    ''' <summary>
    ''' Implicit Short values from 0. Reordering the members changes every value after the move.
    ''' </summary>
    Enum e_POScalcul As Short
        BAR_2points
        BAR_start
        BAR_end
        NOE_sel
        NOE_att
        BAR_5points
        BAR_3points
        GRP_2points
        GRP_start
        GRP_end
        GRP_nodes
    End Enum

    Public Enum e_MaterialType
        ''' <summary>
        ''' unknown is 0 and err is 69. Only 1 to 3 name a material.
        ''' </summary>
        unknown = 0
        steel = 1
        concrete = 2
        timber = 3
        err = 69
    End Enum

    Enum ISO_PHITYPE As Short
        ''' <summary>
        ''' PHI_MAX to PHI_USER are 0 to 3. BAT is set apart at -1.
        ''' </summary>
        PHI_MAX
        PHI_0
        PHI_1
        PHI_USER
        BAT = -1
    End Enum

    Enum ISO_EFFTYPE As Short
        ''' <summary>
        ''' CPNET to CF_ym are 0 to 7. BAT is set apart at -1.
        ''' </summary>
        CPNET
        CF_EU
        CF_E
        CF_U
        CF_xp
        CF_xm
        CF_yp
        CF_ym
        BAT = -1
    End Enum

    Enum e_PermType

        main
        second
    End Enum

    Enum e_SeismCode
        PS92
        PS92_2011
        EC
    End Enum

    Enum e_TrouMode
        Rapport
        Diamètre
        Jeu
    End Enum

    Enum e_AffEff_Cha
        aucun
        casactif
        nucas
        nucmb

        ''' <summary>
        ''' The members from 800 upward lie clear of the selection modes aucun..nucmb, which are 0
        ''' to 3.
        ''' </summary>
        MASS = 900
        EX1 = 901
        ELU = 902
        PERM = 903
        PERM2 = 904
        ''' <summary>
        ''' QTYPE_MIN and QTYPE_MAX bound a range, 800 to 899, and do not name single modes.
        ''' </summary>
        QTYPE_MIN = 800
        QTYPE_MAX = 899

        Options = 999
    End Enum

    Public Enum e_WindPlacementType
        ''' <summary>
        ''' EC_ and FR_ members share the values 0 to 4. A stored value does not show which standard
        ''' it came from, and converting it to a name may return either member.
        ''' </summary>
        EC_0 = 0
        EC_I = 1
        EC_II = 2
        EC_III = 3
        EC_IV = 4

        FR_0 = 0
        FR_II = 1
        FR_IIIa = 2
        FR_IIIb = 3
        FR_IV = 4

        ''' <summary>
        ''' The equal* members start at 90, clear of the placement range 0 to 4.
        ''' </summary>
        equalXP = 90
        equalXM = 91
        equalZP = 92
        equalZM = 93
    End Enum

    Enum e_SeqDraw_Orientation
        Portrait = 0
        Landscape = 1
    End Enum

    Enum e_SeqDraw_Page
        Half = 0
        Full = 1
    End Enum

    Enum e_SeqDraw_device
        ScreenWithPause = 0
        ScreenWithTempo = 1
        Printer = 2
        RTF = 3
        PDF = 4
        HPGL = 5
    End Enum

    Enum e_TempType
        Normal = 0
        Ecart = 1
    End Enum

    Enum e_QType
        ''' <summary>
        ''' Bureaux through Toits take 1 to 7 implicitly, then values jump to 17 and 23. Inserting a
        ''' member before Toits renumbers the members after it.
        ''' </summary>
        Habitations = 0
        Bureaux
        Reunion
        Commerces
        Stockage
        Trafic1
        Trafic2
        Toits
        PontsRoulants = 17
        Autres = 23
    End Enum

    Enum e_JType

        ''' <summary>
        ''' Values are not in declaration order: 4 and 5 are declared after 9. Values 0 to 23 are
        ''' all taken, so a new type needs 24 or higher, and existing values must not be renumbered.
        ''' </summary>
        Aucun = 0      '06/2017
        enc = 1   '06/2017
        Base_Isection = 2   '06/2017

        Clip_AngleSimple = 3
        Splice1 = 6
        Enc_PouPou = 7
        Enc_PouPot = 8
        TubeBride = 9 '07/2020

        AngleGusset = 4
        Tube = 5
        TubeGusset = 10 '07/2020
        TubeSoudure = 11 '07/2020

        Base_RectTube = 12      '02/2020
        Pied_TubeCirc_PLA = 13 '07/2020
        Pied_TubeCirc_BRD = 14 '07/2020

        Tool_PlaqNyMxMy = 15 '07/2020

        Tool_GrpBou_Cis = 16 '07/03/2024

        Tool_CarSec_PRS = 17 '07/03/2024
        ''' <summary>The shear-key check tool (BL96), whose settings section is ML_ATT96.</summary>
        T_ML_ATT96 = 96

        Base_Cut = 18   '06/2017
        Clip_Plate = 19
        Clip_Stiffener = 20
        Clip_AngleSkewed = 21
        VirtualHinge = 22   '04/2020
        Splice2 = 23
        ''' <summary>Upper bound of the joint-type numbers (tables of types are sized 0 To 30).</summary>
        LimiteEntreAttEnc = 30

        ' Names the dialogs use beside the joint types: Platine is the end-plate joint (tab 1 of the
        ' display options), TubeCirc the tube joint (tab 5), TXT the text note, Dimensions the
        ' drawing dimensions, all "no type given" (the value the upgraded callers pass).
        Platine = 1
        TubeCirc = 5
        TXT = 24
        Dimensions = 25
        all = -2147484
        Paterne_Att = 4     ' angles on a gusset (truss node), the BL04 forms
        ''' <summary>The current joint (ATT_typ), for the display options opened from the drawing.</summary>
        CM = 9999
        ''' <summary>No type given: OptAff_Show then takes the current joint, as for Aucun.</summary>
        Undefined = 0

    End Enum

    Enum e_WType As Short
        BOTH
        PORTAL
        ROOF
    End Enum

    Enum e_CaseType
        ''' <summary>
        ''' Implicit values from 0 in declaration order. Inserting or moving a member renumbers the
        ''' members after it.
        ''' </summary>
        RDM
        PERM
        SNOW
        WIND
        PR
        EX2
        NA
        EX1
        EQ
        ELU
        TEMP
        ''' <summary>Accidental case (NA, VA or ACC, after its e_AccType).</summary>
        ACC
        ''' <summary>Crane case that leads its pair as the secondary one (PR leads as the main one).</summary>
        PR2

    End Enum

    Enum e_ProgID
        ''' <summary>
        ''' Portal is 0, and the rest follow in declaration order.
        ''' </summary>
        Portal = 0
        Joints
        Floor
        Building
        Rail
        Catalogue
        Conversion
    End Enum

    Enum e_TypeUnitPente
        POURCENT = 0
        DEGRES
    End Enum

    Public Enum Mode1
        Auto = 0
        Always = 1
        Never = 2
    End Enum

    Public Enum PrnScrFormat
        None = 0
        Portrait = 1
        Landscape = 2
    End Enum

    Private Enum W_SYSAPL_ILANGUE As Integer
        ''' <summary>
        ''' Numbering starts at 1, so ANGLAIS is 2 and PORTUGAIS is 7. There is no member for 0.
        ''' </summary>
        FRANCAIS = 1
        ANGLAIS
        ALLEMAND
        NEERLANDAIS
        ESPAGNOL
        ROUMAIN
        PORTUGAIS
    End Enum

    Private Enum AAP_SYSDEC_DAN As Integer
        ''' <summary>
        ''' Explicit, non-contiguous values. Do not replace them with implicit numbering.
        ''' </summary>
        EUROPE = 21
        FRANCE = 22
        UK = 25
        GERMANY = 26
        ROMANIA = 27
    End Enum

#End Region


#Region "Class Picture_VB6Data for VB6 compatibility"
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Holds the drawing state a VB6 PictureBox kept, so that code ported from VB6 can keep reading
    ''' and writing it.
    ''' </summary>
    Public Class Picture_VB6Data
#Disable Warning IDE1006 ' Naming Styles
        Public DrawWidth As Integer = 1
        Public DrawStyle As Integer = 0
        Public FillColor As Long = 0
        Public FillStyle As Integer = 0
        Public CurrentX As Single = 0
        Public CurrentY As Single = 0
        Public ScaleMode As Integer = 1

        Private m_Scale_xmin As Double = 0
        ''' <summary>
        ''' Setting any of the four scale bounds switches ScaleMode to 0 and raises ScaleChanged.
        ''' Nothing in this class clears ScaleChanged again.
        ''' </summary>
        Public Property Scale_xmin() As Double
            Get
                Return m_Scale_xmin
            End Get
            Set(ByVal Value As Double)
                m_Scale_xmin = Value
                ScaleChanged = True
                ScaleMode = 0   'vbUser
            End Set
        End Property

        Private m_Scale_ymin As Double = 0
        Public Property Scale_ymin() As Double
            Get
                Return m_Scale_ymin
            End Get
            Set(ByVal Value As Double)
                m_Scale_ymin = Value
                ScaleChanged = True
                ScaleMode = 0   'vbUser
            End Set
        End Property

        Private m_Scale_xmax As Double = 0
        Public Property Scale_xmax() As Double
            Get
                Return m_Scale_xmax
            End Get
            Set(ByVal Value As Double)
                m_Scale_xmax = Value
                ScaleChanged = True
                ScaleMode = 0   'vbUser
            End Set
        End Property

        Private m_Scale_ymax As Double = 0
        Public Property Scale_ymax() As Double
            Get
                Return m_Scale_ymax
            End Get
            Set(ByVal Value As Double)
                m_Scale_ymax = Value
                ScaleChanged = True
                ScaleMode = 0   'vbUser
            End Set
        End Property

        Public ScaleChanged As Boolean = False

    End Class  'Class Picture_VB6Data
#End Region


#End Region

    ''' <summary>
    ''' Sorts ListView rows on one column, chosen at construction. Column 0 is the main item text.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer

        Private col As Integer
        Public Sub New()
            col = 0
        End Sub
        Public Sub New(ByVal column As Integer)
            col = column
        End Sub
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim returnVal As Integer = 0

            Dim itemX As ListViewItem
            Dim itemY As ListViewItem
            ' With Option Strict Off these are implicit casts. Anything that is not a ListViewItem
            ' throws InvalidCastException here.
            itemX = x
            itemY = y

            Dim Textx, Texty As String
            Textx = ""
            Texty = ""

            ' When a row has fewer subitems than the sort column, its text is taken as empty. An
            ' empty string is not numeric, so that pair is compared as text.
            If itemX.SubItems.Count > col Then Textx = Trim(itemX.SubItems(col).Text)
            If itemY.SubItems.Count > col Then Texty = Trim(itemY.SubItems(col).Text)

            ' Both texts must be numeric for a numeric comparison. Otherwise String.Compare orders
            ' them by the current culture, so "10" sorts before "9".
            If IsNumeric(Textx) And IsNumeric(Texty) Then
                'passe par du single car imprécision du double rend possible (à l'affichage) à valeur supérieure < à une valeur inférieure
                Dim XVar, YVar As Single
                ' CDbl reads the text with the current culture's decimal separator, as IsNumeric
                ' does.
                XVar = CDbl(Textx)
                YVar = CDbl(Texty)

                ' Equality is tested on the Single values, so numbers that differ only beyond
                ' Single precision compare as equal.
                If XVar = YVar Then
                    returnVal = 0
                ElseIf XVar > YVar Then
                    returnVal = 1
                Else
                    returnVal = -1
                End If
            Else
                returnVal = String.Compare(Textx, Texty)
            End If

            ' Determine whether the sort order is descending.
            If itemX.ListView.Sorting = SortOrder.Descending Then
                ' Invert the value returned by String.Compare.
                returnVal = returnVal * -1
            End If
            ' Whether ascending or descending is read from the ListView that owns itemX, so the
            ' item must belong to a ListView.
            Return returnVal
        End Function
    End Class

    Partial Public Class ObvaLin
        Private m_bPrinterInitialized As Boolean = False


        ''' <summary>
        ''' Each member below creates the printer if needed and swallows any exception. Getters then
        ''' return 0, "" or False, and setters are dropped, so a zero result may mean a failure.
        ''' </summary>
        Public Property Orientation() As Short
            Get
                Try
                    initializePrinter()
                    Return m_Printer.Orientation
                Catch ex As Exception
                    Return 0
                End Try
            End Get

            Set(ByVal value As Short)
                Try
                    initializePrinter()
                    m_Printer.Orientation = value
                Catch ex As Exception
                End Try
            End Set

        End Property


        Public Property ScaleMode() As Short
            Get
                Try
                    initializePrinter()
                    Return m_Printer.ScaleMode
                Catch ex As Exception
                    Return 0
                End Try
            End Get

            Set(ByVal value As Short)
                Try
                    initializePrinter()
                    m_Printer.ScaleMode = value
                Catch ex As Exception
                End Try
            End Set

        End Property


        Public Property ScaleWidth() As Single
            Get
                Try
                    initializePrinter()
                    Return m_Printer.ScaleWidth
                Catch ex As Exception
                    Return 0
                End Try
            End Get

            Set(ByVal value As Single)
                Try
                    initializePrinter()
                    m_Printer.ScaleWidth = value
                Catch ex As Exception
                End Try
            End Set

        End Property


        Public Property ScaleHeight() As Single
            Get
                Try
                    initializePrinter()
                    Return m_Printer.ScaleHeight
                Catch ex As Exception
                    Return 0
                End Try
            End Get

            Set(ByVal value As Single)
                Try
                    initializePrinter()
                    m_Printer.ScaleHeight = value
                Catch ex As Exception
                End Try
            End Set

        End Property


        Public Property DrawWidth() As Short
            Get
                Try
                    initializePrinter()
                    Return m_Printer.DrawWidth
                Catch ex As Exception
                    Return 0
                End Try
            End Get

            Set(ByVal value As Short)
                Try
                    initializePrinter()
                    m_Printer.DrawWidth = value
                Catch ex As Exception
                End Try
            End Set

        End Property


        Public Property DrawStyle() As Short
            Get
                Try
                    initializePrinter()
                    Return m_Printer.DrawStyle
                Catch ex As Exception
                    Return 0
                End Try
            End Get

            Set(ByVal value As Short)
                Try
                    initializePrinter()
                    m_Printer.DrawStyle = value
                Catch ex As Exception
                End Try
            End Set

        End Property


        Public ReadOnly Property Page() As Short
            Get
                Try
                    initializePrinter()
                    Return m_Printer.Page
                Catch ex As Exception
                    Return 0
                End Try
            End Get

        End Property


        Public Property Width() As Integer
            Get
                Try
                    initializePrinter()
                    Return m_Printer.Width
                Catch ex As Exception
                    Return 0
                End Try
            End Get

            Set(ByVal value As Integer)
                Try
                    initializePrinter()
                    m_Printer.Width = value
                Catch ex As Exception
                End Try
            End Set

        End Property


        Public ReadOnly Property DeviceName() As String
            Get
                Try
                    initializePrinter()
                    Return m_Printer.DeviceName
                Catch ex As Exception
                    Return ""
                End Try
            End Get

        End Property


        Public Property ForeColor() As Integer
            Get
                Try
                    initializePrinter()
                    Return m_Printer.ForeColor
                Catch ex As Exception
                    Return 0
                End Try
            End Get

            Set(ByVal value As Integer)
                Try
                    initializePrinter()
                    m_Printer.ForeColor = value
                Catch ex As Exception
                End Try
            End Set

        End Property


        Public Property FontName() As String
            Get
                Try
                    initializePrinter()
                    Return m_Printer.FontName
                Catch ex As Exception
                    Return ""
                End Try
            End Get

            Set(ByVal value As String)
                Try
                    initializePrinter()
                    m_Printer.FontName = value
                Catch ex As Exception
                End Try
            End Set

        End Property


        Public Property FontSize() As Single
            Get
                Try
                    initializePrinter()
                    Return m_Printer.FontSize
                Catch ex As Exception
                    Return 0
                End Try
            End Get

            Set(ByVal value As Single)
                Try
                    initializePrinter()
                    m_Printer.FontSize = value
                Catch ex As Exception
                End Try
            End Set

        End Property


        Public Property FontBold() As Boolean
            Get
                Try
                    initializePrinter()
                    Return m_Printer.FontBold
                Catch ex As Exception
                    Return False
                End Try
            End Get

            Set(ByVal value As Boolean)
                Try
                    initializePrinter()
                    m_Printer.FontBold = value
                Catch ex As Exception
                End Try
            End Set

        End Property


        Public Property FontItalic() As Boolean
            Get
                Try
                    initializePrinter()
                    Return m_Printer.FontItalic
                Catch ex As Exception
                    Return False
                End Try
            End Get

            Set(ByVal value As Boolean)
                Try
                    initializePrinter()
                    m_Printer.FontItalic = value
                Catch ex As Exception
                End Try
            End Set

        End Property


        Public Property FontUnderline() As Boolean
            Get
                Try
                    initializePrinter()
                    Return m_Printer.FontUnderline
                Catch ex As Exception
                    Return False
                End Try
            End Get

            Set(ByVal value As Boolean)
                Try
                    initializePrinter()
                    m_Printer.FontUnderline = value
                Catch ex As Exception
                End Try
            End Set

        End Property


        Public Property FontStrikethru() As Boolean
            Get
                Try
                    initializePrinter()
                    Return m_Printer.FontStrikethru
                Catch ex As Exception
                    Return False
                End Try
            End Get

            Set(ByVal value As Boolean)
                Try
                    initializePrinter()
                    m_Printer.FontStrikethru = value
                Catch ex As Exception
                End Try
            End Set

        End Property


        ''/ <summary>
        ''/ Prints the args to the printer.
        ''/ </summary>

        ''/ <param name="args"> The data to print. </param>
        Public Sub Print(ByVal ParamArray args() As Object)
            Try
                initializePrinter()
                ' The ParamArray is forwarded as the same array, so the printer receives the
                ' caller's arguments one by one.
                m_Printer.Print(args)
            Catch ex As Exception
            End Try
        End Sub


        ''/ <summary>
        ''/ Writes args to the printer surface.
        ''/ </summary>

        Public Sub Write(ByVal ParamArray args() As Object)
            Try
                initializePrinter()
                m_Printer.Write(args)
            Catch ex As Exception
            End Try

        End Sub


        ''/ <summary>
        ''/ Sets the pixel at (x, y) to the foreground color.

        ''/ </summary>

        ''/ <param name="x"> The horizontal position of the pixel. </param>

        ''/ <param name="y"> The vertical position of the pixel. </param>
        Public Sub PSet(ByVal x As Single, ByVal y As Single)
            Try
                initializePrinter()
                m_Printer.PSet(x, y)
            Catch ex As Exception
            End Try

        End Sub


        ''/ <summary>
        ''/ Sets the pixel at (x, y) to the specified color.

        ''/ </summary>

        ''/ <param name="x"> The horizontal position of the pixel. </param>

        ''/ <param name="y"> The vertical position of the pixel. </param>

        ''/ <param name="color"> The color of the pixel. </param>
        Public Sub PSet(ByVal x As Single, ByVal y As Single, ByVal color As Integer)
            Try
                initializePrinter()
                m_Printer.PSet(x, y, color)
            Catch ex As Exception
            End Try

        End Sub


        ''/ <summary>
        ''/ Sets the pixel at (x, y) to the specified color.

        ''/ </summary>

        ''/ <param name="relativeStart"> Specifies relative coordinates for the starting point of 
        ''/ <c> x </c>
        ''/  and 
        ''/ <c> y </c>
        ''/  parameters. </param>

        ''/ <param name="x"> The horizontal position of the pixel. </param>

        ''/ <param name="y"> The vertical position of the pixel. </param>

        ''/ <param name="color"> The color of the pixel. </param>
        Public Sub PSet(ByVal relativeStart As Boolean, ByVal x As Single, ByVal y As Single, ByVal color As Integer)
            Try
                initializePrinter()
                m_Printer.PSet(relativeStart, x, y, color)
            Catch ex As Exception
            End Try

        End Sub


        ''/ <summary>
        ''/ Starts a new page and resets the current X and Y properties to (0, 0).

        ''/ </summary>
        Public Sub NewPage()
            Try
                initializePrinter()
                m_Printer.NewPage()
            Catch ex As Exception
            End Try

        End Sub


        ''/ <summary>
        ''/ Ends the print job and send the document to the printer.

        ''/ </summary>
        Public Sub EndDoc()
            Try
                initializePrinter()
                m_Printer.EndDoc()
            Catch ex As Exception
            End Try

        End Sub


        ''/ <summary>
        ''/ Draws a line from current X and Y to the specified point in the foreground color.

        ''/ </summary>

        ''/ <param name="x2"> The horizontal coordinate of the end point of the line. </param>

        ''/ <param name="y2"> The vertical coordinate of the end point of the line. </param>
        Public Sub Line(ByVal x2 As Single, ByVal y2 As Single)
            Try
                initializePrinter()
                m_Printer.Line(x2, y2)
            Catch ex As Exception
            End Try

        End Sub


        ''/ <summary>
        ''/ Draws a line, rectangle, or filled rectangle at a specific color.

        ''/ </summary>

        ''/ <param name="x1"> The horizontal coordinate of one corner of the rectangle. </param>

        ''/ <param name="y1"> The vertical coordinate of one corner of the rectangle. </param>

        ''/ <param name="x2"> The horizontal coordinate of the end point of the line (or opposite 
        ''/ corner of the rectangle).
        ''/  </param>

        ''/ <param name="y2"> The vertical coordinate of the end point of the line (or opposite corner 
        ''/ of the rectangle).
        ''/  </param>

        ''/ <param name="color"> The color of the line. </param>

        ''/ <param name="box"> Specifies whether the generated shape is a box, a filled box, or a line. </param>

        ''/ <param name="fill"> If True, rectangle is filled with a solid color. </param>
        Public Sub Line(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, Optional ByVal color As Integer = &HFFFFFFFF, Optional ByVal box As Boolean = False, Optional ByVal fill As Boolean = False)
            Try
                initializePrinter()
                ' color, box and fill are forwarded unchanged, including the default &HFFFFFFFF,
                ' which is -1 as an Integer.
                m_Printer.Line(x1, y1, x2, y2, color, box, fill)
            Catch ex As Exception
            End Try

        End Sub


        ''/ <summary>
        ''/ Draws a line, rectangle, or filled rectangle at a specific color.

        ''/ </summary>

        ''/ <param name="relativeStart"> If True, then x1 and y1 are relative to the current X/Y position. </param>

        ''/ <param name="x1"> The horizontal coordinate of one corner of the rectangle </param>

        ''/ <param name="y1"> The vertical coordinate of one corner of the rectangle </param>

        ''/ <param name="relativeEnd"> If True, then x2 and y2 are relative to the current X/Y position. </param>

        ''/ <param name="x2"> The horizontal coordinate of the end point of the line (or opposite 
        ''/ corner of the rectangle).
        ''/  </param>

        ''/ <param name="y2"> The vertical coordinate of the end point of the line (or opposite corner 
        ''/ of the rectangle).
        ''/  </param>

        ''/ <param name="color"> The color of the line. </param>

        ''/ <param name="box"> Specifies whether the generated shape is a box, a filled box, or a line. </param>

        ''/ <param name="fill"> If True, rectangle is filled with a solid color. </param>
        Public Sub Line(ByVal relativeStart As Boolean, ByVal x1 As Single, ByVal y1 As Single, ByVal relativeEnd As Boolean, ByVal x2 As Single, ByVal y2 As Single, Optional ByVal color As Integer = &HFFFFFFFF, Optional ByVal box As Boolean = False, Optional ByVal fill As Boolean = False)
            Try
                initializePrinter()
                m_Printer.Line(relativeStart, x1, y1, relativeEnd, x2, y2, color, box, fill)
            Catch ex As Exception
            End Try

        End Sub


        ''/ <summary>
        ''/ Returns the width of the string in the Printer's current font if displayed by the Print method.

        ''/ </summary>

        ''/ <param name="text"> The string for which you want to find the width. </param>
        Public Function TextWidth(ByVal text As String) As Single
            Try
                initializePrinter()
                Return m_Printer.TextWidth(text)
            Catch ex As Exception
                Return 0
            End Try
        End Function


        ''/ <summary>
        ''/ Returns the height of a string in the Printer's current font if displayed by the Print 
        ''/ method.
        ''/  If the string contains more than one line, returns the height of the entire string.

        ''/ </summary>

        ''/ <param name="text"> The string for which you want to find the height. </param>
        Public Function TextHeight(ByVal text As String) As Single
            Try
                initializePrinter()
                Return m_Printer.TextHeight(text)
            Catch ex As Exception
                Return 0
            End Try
        End Function


        ''' <summary>
        ''' Creates the Power Packs printer on first use only. Every wrapper member calls this
        ''' first, so no job is opened until something is drawn, printed or queried.
        ''' </summary>
        Private Sub initializePrinter()
            Try
                If Not m_bPrinterInitialized Then
                    m_Printer = New Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer()
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            ' The flag is set even when construction above failed, so the message box shows only
            ' once. Later calls then reach a Nothing printer and end in their own Catch, returning
            ' the default value.
            m_bPrinterInitialized = True
        End Sub
    End Class


#Region "Class 'AstVBArray'"
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Fixed-size array addressed with a lower bound other than zero, kept for VB6-style indexing.
    ''' T must have a parameterless constructor because every slot is filled at creation.
    ''' </summary>
    Public Class AstVBArray(Of T As New)
#Disable Warning IDE1006 ' Naming Styles
        Private m_arrEntries As T()
        Private m_nLowerBound As Integer
        Private m_nUpperBound As Integer
        Private m_nLowerBoundOffset As Integer

        Default Public Property Item(ByVal index As Integer) As T
            Get
                ' The index is not checked against the stored bounds. Anything outside
                ' lowerBound..upperBound throws the array's own index exception.
                Return m_arrEntries(index + m_nLowerBoundOffset)
            End Get
            Set(ByVal value As T)
                m_arrEntries(index + m_nLowerBoundOffset) = value
            End Set
        End Property

        Public Sub New(ByVal lowerBound As Integer, ByVal upperBound As Integer)
            Dim index As Integer
            ' The upper bound of the backing array is upperBound - lowerBound, giving one slot per
            ' index from lowerBound through upperBound. For example, 1 To 5 gives five slots, 0 to
            ' 4.
            m_arrEntries = New T((upperBound - lowerBound)) {}

            ' Every slot is filled with a new T, so reading an index that was never set returns a
            ' fresh object, not Nothing.
            For index = 0 To (upperBound - lowerBound)
                m_arrEntries(index) = New T()
            Next

            m_nLowerBound = lowerBound
            m_nUpperBound = upperBound
            m_nLowerBoundOffset = 0
            ' The offset always ends up as -lowerBound. For example, lowerBound -2 gives offset 2,
            ' so index -2 maps to slot 0, and lowerBound 3 gives offset -3, so index 3 maps to
            ' slot 0.
            If (lowerBound < 0) Then m_nLowerBoundOffset = Math.Abs(lowerBound)
            If (lowerBound > 0) Then m_nLowerBoundOffset = 0 - lowerBound
        End Sub
    End Class
#End Region


#Region "EFFORT Gestion des erreurs"

#End Region


End Module
