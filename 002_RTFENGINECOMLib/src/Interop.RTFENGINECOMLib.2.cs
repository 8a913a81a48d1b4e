namespace RTFENGINECOMLib
{
	using System.Runtime.InteropServices;

	/// <summary>  
	///  Implementation of struct : tagGrRTFEngineTextureInfo
	/// </summary>
	// 'struct tagGrRTFEngineTextureInfo'

	[System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=4)]
	[System.Runtime.InteropServices.Guid("F46D56C2-6217-4028-A65B-0D64F75489F2")]
	public struct tagGrRTFEngineTextureInfo
	{
		  /// <summary>  
		  ///  Implementation of Member : TexturePattern
		  /// </summary>
		  public short TexturePattern;

		  /// <summary>  
		  ///  Implementation of Member : BackColorIndex
		  /// </summary>
		  public short BackColorIndex;

		  /// <summary>  
		  ///  Implementation of Member : BackColor
		  /// </summary>
		  [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
		  public uint BackColor;

		  /// <summary>  
		  ///  Implementation of Member : FrontColorIndex
		  /// </summary>
		  public short FrontColorIndex;

		  /// <summary>  
		  ///  Implementation of Member : FrontColor
		  /// </summary>
		  [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
		  public uint FrontColor;

		  /// <summary>  
		  ///  Implementation of Member : ShadingPercent
		  /// </summary>
		  public short ShadingPercent;
	}


	/// <summary>  
	///  Implementation of struct : tagGrRTFEngineDocumentProperties
	/// </summary>
	// 'struct tagGrRTFEngineDocumentProperties'

	[System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=8)]
	public struct GrRTFEngineDocumentProperties
	{
		  /// <summary>  
		  ///  Implementation of Member : PaperInfo
		  /// </summary>
		  [System.Runtime.InteropServices.ComAliasName("RTFENGINECOMLib.GrRTFEnginePaperInfo")]
		  public RTFENGINECOMLib.GrRTFEnginePaperInfo PaperInfo;

		  /// <summary>  
		  ///  Implementation of Member : MarginInfo
		  /// </summary>
		  [System.Runtime.InteropServices.ComAliasName("RTFENGINECOMLib.GrRTFEngineMarginInfo")]
		  public RTFENGINECOMLib.GrRTFEngineMarginInfo MarginInfo;

		  /// <summary>  
		  ///  Implementation of Member : PgNoStart
		  /// </summary>
		  public short PgNoStart;

		  /// <summary>  
		  ///  Implementation of Member : FacingPages
		  /// </summary>
		  public short FacingPages;

		  /// <summary>  
		  ///  Implementation of Member : Landscape
		  /// </summary>
		  public short Landscape;

		  /// <summary>  
		  ///  Implementation of Member : DefaultTab
		  /// </summary>
		  public double DefaultTab;

		  /// <summary>  
		  ///  Implementation of Member : Language
		  /// </summary>
		  public int Language;

		  /// <summary>  
		  ///  Implementation of Member : EnableWidowOrphanControl
		  /// </summary>
		  public short EnableWidowOrphanControl;

		  /// <summary>  
		  ///  Implementation of Member : FootnotePositions
		  /// </summary>
		  public RTFENGINECOMLib.GrRtfEngineNotePositionConstants FootnotePositions;

		  /// <summary>  
		  ///  Implementation of Member : EndnotePositions
		  /// </summary>
		  public RTFENGINECOMLib.GrRtfEngineNotePositionConstants EndnotePositions;

		  /// <summary>  
		  ///  Implementation of Member : HyphenationHotZone
		  /// </summary>
		  public double HyphenationHotZone;

		  /// <summary>  
		  ///  Implementation of Member : AlignPageAndPrgraphBrdrs
		  /// </summary>
		  public short AlignPageAndPrgraphBrdrs;

		  /// <summary>  
		  ///  Implementation of Member : PageBorderSurroundHeader
		  /// </summary>
		  public short PageBorderSurroundHeader;

		  /// <summary>  
		  ///  Implementation of Member : PageBorderSurroundFooter
		  /// </summary>
		  public short PageBorderSurroundFooter;

		  /// <summary>  
		  ///  Implementation of Member : BorderInfo
		  /// </summary>
		  [System.Runtime.InteropServices.ComAliasName("RTFENGINECOMLib.GrRTFEngineBorderInfo")]
		  public RTFENGINECOMLib.GrRTFEngineBorderInfo BorderInfo;
	}


	/// <summary>  
	///  Implementation of struct : tagGrRTFEnginePaperInfo
	/// </summary>
	// 'struct tagGrRTFEnginePaperInfo'

	[System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=8)]
	public struct GrRTFEnginePaperInfo
	{
		  /// <summary>  
		  ///  Implementation of Member : PaperSize
		  /// </summary>
		  public RTFENGINECOMLib.GrRtfEnginePaperSizeConstants PaperSize;

		  /// <summary>  
		  ///  Implementation of Member : Width
		  /// </summary>
		  public double Width;

		  /// <summary>  
		  ///  Implementation of Member : Height
		  /// </summary>
		  public double Height;
	}


	/// <summary>  
	///  Implementation of struct : tagGrRTFEngineMarginInfo
	/// </summary>
	// 'struct tagGrRTFEngineMarginInfo'

	[System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=8)]
	public struct GrRTFEngineMarginInfo
	{
		  /// <summary>  
		  ///  Implementation of Member : LeftMargin
		  /// </summary>
		  public double LeftMargin;

		  /// <summary>  
		  ///  Implementation of Member : RightMargin
		  /// </summary>
		  public double RightMargin;

		  /// <summary>  
		  ///  Implementation of Member : TopMargin
		  /// </summary>
		  public double TopMargin;

		  /// <summary>  
		  ///  Implementation of Member : BottomMargin
		  /// </summary>
		  public double BottomMargin;

		  /// <summary>  
		  ///  Implementation of Member : HeaderMargin
		  /// </summary>
		  public double HeaderMargin;

		  /// <summary>  
		  ///  Implementation of Member : FooterMargin
		  /// </summary>
		  public double FooterMargin;
	}


	/// <summary>  
	///  Implementation of struct : tagGrRTFEngineBorderInfo
	/// </summary>
	// 'struct tagGrRTFEngineBorderInfo'

	[System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=4)]
	public struct GrRTFEngineBorderInfo
	{
		  /// <summary>  
		  ///  Implementation of Member : Index
		  /// </summary>
		  public short Index;

		  /// <summary>  
		  ///  Implementation of Member : BorderType
		  /// </summary>
		  public RTFENGINECOMLib.GrRtfEngineBorderTypeConstants BorderType;

		  /// <summary>  
		  ///  Implementation of Member : BorderStyle
		  /// </summary>
		  public RTFENGINECOMLib.GrRtfEngineBorderStyleConstants BorderStyle;

		  /// <summary>  
		  ///  Implementation of Member : BorderWidth
		  /// </summary>
		  public RTFENGINECOMLib.GrRtfEngineBorderWidthConstants BorderWidth;

		  /// <summary>  
		  ///  Implementation of Member : BorderColorIndex
		  /// </summary>
		  public short BorderColorIndex;

		  /// <summary>  
		  ///  Implementation of Member : BorderColor
		  /// </summary>
		  [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
		  public uint BorderColor;
	}


	/// <summary>  
	///  Implementation of struct : tagGrRTFEngineImageDimensions
	/// </summary>
	// 'struct tagGrRTFEngineImageDimensions'

	[System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=4)]
	public struct GrRTFEngineImageDimensions
	{
		  /// <summary>  
		  ///  Implementation of Member : PictureWidth
		  /// </summary>
		  public int PictureWidth;

		  /// <summary>  
		  ///  Implementation of Member : PictureHeight
		  /// </summary>
		  public int PictureHeight;

		  /// <summary>  
		  ///  Implementation of Member : PictureDesiredWidth
		  /// </summary>
		  public int PictureDesiredWidth;

		  /// <summary>  
		  ///  Implementation of Member : PictureDesiredHeight
		  /// </summary>
		  public int PictureDesiredHeight;

		  /// <summary>  
		  ///  Implementation of Member : PictureHorizScale
		  /// </summary>
		  public short PictureHorizScale;

		  /// <summary>  
		  ///  Implementation of Member : PictureVertScale
		  /// </summary>
		  public short PictureVertScale;

		  /// <summary>  
		  ///  Implementation of Member : PictureTopCrop
		  /// </summary>
		  public int PictureTopCrop;

		  /// <summary>  
		  ///  Implementation of Member : PictureBottomCrop
		  /// </summary>
		  public int PictureBottomCrop;

		  /// <summary>  
		  ///  Implementation of Member : PictureLeftCrop
		  /// </summary>
		  public int PictureLeftCrop;

		  /// <summary>  
		  ///  Implementation of Member : PictureRightCrop
		  /// </summary>
		  public int PictureRightCrop;

		  /// <summary>  
		  ///  Implementation of Member : PictureScaleForMac
		  /// </summary>
		  public int PictureScaleForMac;

		  /// <summary>  
		  ///  Implementation of Member : PictureShapeProp
		  /// </summary>
		  public short PictureShapeProp;
	}


	/// <summary>  
	///  Implementation of struct : tagGrRTFEngineImageProperties
	/// </summary>
	// 'struct tagGrRTFEngineImageProperties'

	[System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=8)]
	public struct tagGrRTFEngineImageProperties
	{
		  /// <summary>  
		  ///  Implementation of Member : Border
		  /// </summary>
		  public RTFENGINECOMLib.GrRtfEngineBorderStyleConstants Border;

		  /// <summary>  
		  ///  Implementation of Member : Shading
		  /// </summary>
		  public RTFENGINECOMLib.GrRtfEngineTextureTypeConstants Shading;

		  /// <summary>  
		  ///  Implementation of Member : ImageFormat
		  /// </summary>
		  public RTFENGINECOMLib.GrRtfEngineImageFormatConstants ImageFormat;

		  /// <summary>  
		  ///  Implementation of Member : BitmapInfo
		  /// </summary>
		  public RTFENGINECOMLib.GrRtfEngineBitmapInfoConstants BitmapInfo;

		  /// <summary>  
		  ///  Implementation of Member : PictureDimensions
		  /// </summary>
		  [System.Runtime.InteropServices.ComAliasName("RTFENGINECOMLib.GrRTFEngineImageDimensions")]
		  public RTFENGINECOMLib.GrRTFEngineImageDimensions PictureDimensions;

		  /// <summary>  
		  ///  Implementation of Member : ShapePosition
		  /// </summary>
		  [System.Runtime.InteropServices.ComAliasName("RTFENGINECOMLib.GrRTFEngineShapePosition")]
		  public RTFENGINECOMLib.GrRTFEngineShapePosition ShapePosition;
	}


	/// <summary>  
	///  Implementation of struct : tagGrRTFEngineShapePosition
	/// </summary>
	// 'struct tagGrRTFEngineShapePosition'

	[System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=8)]
	public struct GrRTFEngineShapePosition
	{
		  /// <summary>  
		  ///  Implementation of Member : ShapeLeft
		  /// </summary>
		  public double ShapeLeft;

		  /// <summary>  
		  ///  Implementation of Member : ShapeTop
		  /// </summary>
		  public double ShapeTop;

		  /// <summary>  
		  ///  Implementation of Member : ShapeBottom
		  /// </summary>
		  public double ShapeBottom;

		  /// <summary>  
		  ///  Implementation of Member : ShapeRight
		  /// </summary>
		  public double ShapeRight;

		  /// <summary>  
		  ///  Implementation of Member : HorizontalOrigin
		  /// </summary>
		  public RTFENGINECOMLib.GrRtfEngineShapeHorizontalOriginConstants HorizontalOrigin;

		  /// <summary>  
		  ///  Implementation of Member : VerticalOrigin
		  /// </summary>
		  [System.Runtime.InteropServices.ComAliasName("RTFENGINECOMLib.GrRtfEngineShapeVeritcalOriginConstants")]
		  public RTFENGINECOMLib.GrRtfEngineShapeVeritcalOriginConstants VerticalOrigin;

		  /// <summary>  
		  ///  Implementation of Member : ShapeID
		  /// </summary>
		  public int ShapeID;
	}


	/// <summary>  
	///  Implementation of struct : tagGrRTFEngineShapeProperties
	/// </summary>
	// 'struct tagGrRTFEngineShapeProperties'

	[System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=4)]
	public struct GrRTFEngineShapeProperties
	{
		  /// <summary>  
		  ///  Implementation of Member : PropertyName
		  /// </summary>
		  [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
		  public string PropertyName;

		  /// <summary>  
		  ///  Implementation of Member : PropertyValueInformation
		  /// </summary>
		  public int PropertyValueInformation;
	}


	/// <summary>  
	///  Implementation of struct : tagGrRTFEngineCharacterProperties
	/// </summary>
	// 'struct tagGrRTFEngineCharacterProperties'

	[System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=4)]
	public struct GrRTFEngineCharacterProperties
	{
		  /// <summary>  
		  ///  Implementation of Member : FontIndex
		  /// </summary>
		  public short FontIndex;

		  /// <summary>  
		  ///  Implementation of Member : FontName
		  /// </summary>
		  [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
		  public string FontName;

		  /// <summary>  
		  ///  Implementation of Member : FontFlags
		  /// </summary>
		  public int FontFlags;

		  /// <summary>  
		  ///  Implementation of Member : FontSize
		  /// </summary>
		  public short FontSize;

		  /// <summary>  
		  ///  Implementation of Member : FontColorIndex
		  /// </summary>
		  public short FontColorIndex;

		  /// <summary>  
		  ///  Implementation of Member : FontColor
		  /// </summary>
		  [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
		  public uint FontColor;
	}


	/// <summary>  
	///  Implementation of struct : tagGrRTFEngineParagraphProperties
	/// </summary>
	// 'struct tagGrRTFEngineParagraphProperties'

	[System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=8)]
	public struct GrRTFEngineParagraphProperties
	{
		  /// <summary>  
		  ///  Implementation of Member : LeftIndent
		  /// </summary>
		  public double LeftIndent;

		  /// <summary>  
		  ///  Implementation of Member : RightIndent
		  /// </summary>
		  public double RightIndent;

		  /// <summary>  
		  ///  Implementation of Member : FirstLineIndent
		  /// </summary>
		  public double FirstLineIndent;

		  /// <summary>  
		  ///  Implementation of Member : SpacesBefore
		  /// </summary>
		  public short SpacesBefore;

		  /// <summary>  
		  ///  Implementation of Member : SpacesAfter
		  /// </summary>
		  public short SpacesAfter;

		  /// <summary>  
		  ///  Implementation of Member : SpacesBetweenLines
		  /// </summary>
		  public short SpacesBetweenLines;

		  /// <summary>  
		  ///  Implementation of Member : Justify
		  /// </summary>
		  public RTFENGINECOMLib.GrRtfEngineAlignTypeConstants Justify;

		  /// <summary>  
		  ///  Implementation of Member : TextureInfo
		  /// </summary>
		  public RTFENGINECOMLib.tagGrRTFEngineTextureInfo TextureInfo;

		  /// <summary>  
		  ///  Implementation of Member : TabInfoCount
		  /// </summary>
		  public short TabInfoCount;

		  /// <summary>  
		  ///  Implementation of Member : TabInfo
		  /// </summary>
		  [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.SafeArray, SafeArraySubType=System.Runtime.InteropServices.VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(RTFENGINECOMLib.GrRTFEngineTabInfo))]
		  public System.Array TabInfo;

		  /// <summary>  
		  ///  Implementation of Member : BorderInfoCount
		  /// </summary>
		  public short BorderInfoCount;

		  /// <summary>  
		  ///  Implementation of Member : BorderInfo
		  /// </summary>
		  [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.SafeArray, SafeArraySubType=System.Runtime.InteropServices.VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(RTFENGINECOMLib.GrRTFEngineBorderInfo))]
		  public System.Array BorderInfo;

		  /// <summary>  
		  ///  Implementation of Member : KeepLinesTogether
		  /// </summary>
		  public short KeepLinesTogether;

		  /// <summary>  
		  ///  Implementation of Member : KeepWithNextParagraph
		  /// </summary>
		  public short KeepWithNextParagraph;

		  /// <summary>  
		  ///  Implementation of Member : WidowOrphanControl
		  /// </summary>
		  public short WidowOrphanControl;

		  /// <summary>  
		  ///  Implementation of Member : Language
		  /// </summary>
		  public int Language;

		  /// <summary>  
		  ///  Implementation of Member : ListIndex
		  /// </summary>
		  public short ListIndex;
	}


	/// <summary>  
	///  Implementation of struct : tagGrRTFEngineTabInfo
	/// </summary>
	// 'struct tagGrRTFEngineTabInfo'

	[System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=8)]
	public struct GrRTFEngineTabInfo
	{
		  /// <summary>  
		  ///  Implementation of Member : Index
		  /// </summary>
		  public short Index;

		  /// <summary>  
		  ///  Implementation of Member : TabPosition
		  /// </summary>
		  public double TabPosition;

		  /// <summary>  
		  ///  Implementation of Member : TabType
		  /// </summary>
		  public RTFENGINECOMLib.GrRtfEngineTabTypeConstants TabType;

		  /// <summary>  
		  ///  Implementation of Member : TabLeaderType
		  /// </summary>
		  public RTFENGINECOMLib.GrRtfEngineTabLeaderConstants TabLeaderType;
	}


	/// <summary>  
	///  Implementation of struct : tagGrRTFEngineSectionProperties
	/// </summary>
	// 'struct tagGrRTFEngineSectionProperties'

	[System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=8)]
	public struct GrRTFEngineSectionProperties
	{
		  /// <summary>  
		  ///  Implementation of Member : ColsNo
		  /// </summary>
		  public short ColsNo;

		  /// <summary>  
		  ///  Implementation of Member : SpaceBetweenColumns
		  /// </summary>
		  public double SpaceBetweenColumns;

		  /// <summary>  
		  ///  Implementation of Member : ColumnsWidth
		  /// </summary>
		  public System.Array ColumnsWidth;

		  /// <summary>  
		  ///  Implementation of Member : LineBetweenColumns
		  /// </summary>
		  public short LineBetweenColumns;

		  /// <summary>  
		  ///  Implementation of Member : SectBreak
		  /// </summary>
		  public RTFENGINECOMLib.GrRtfEngineSectionBreakTypeConstants SectBreak;

		  /// <summary>  
		  ///  Implementation of Member : HeaderPosition
		  /// </summary>
		  public double HeaderPosition;

		  /// <summary>  
		  ///  Implementation of Member : FooterPosition
		  /// </summary>
		  public double FooterPosition;

		  /// <summary>  
		  ///  Implementation of Member : PgNoFormat
		  /// </summary>
		  public RTFENGINECOMLib.GrRtfEnginePageNumberFormatConstants PgNoFormat;

		  /// <summary>  
		  ///  Implementation of Member : StartPageNumber
		  /// </summary>
		  public short StartPageNumber;

		  /// <summary>  
		  ///  Implementation of Member : ContinuosNumbering
		  /// </summary>
		  public short ContinuosNumbering;

		  /// <summary>  
		  ///  Implementation of Member : HasTitlePage
		  /// </summary>
		  public short HasTitlePage;

		  /// <summary>  
		  ///  Implementation of Member : Landscape
		  /// </summary>
		  public short Landscape;
	}


	/// <summary>  
	///  Implementation of struct : tagGrRTFEngineStyleSheet
	/// </summary>
	// 'struct tagGrRTFEngineStyleSheet'

	[System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=8)]
	public struct GrRTFEngineStyleSheet
	{
		  /// <summary>  
		  ///  Implementation of Member : StyleName
		  /// </summary>
		  [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
		  public string StyleName;

		  /// <summary>  
		  ///  Implementation of Member : CharacterStyle
		  /// </summary>
		  public short CharacterStyle;

		  /// <summary>  
		  ///  Implementation of Member : CharProp
		  /// </summary>
		  [System.Runtime.InteropServices.ComAliasName("RTFENGINECOMLib.GrRTFEngineCharacterProperties")]
		  public RTFENGINECOMLib.GrRTFEngineCharacterProperties CharProp;

		  /// <summary>  
		  ///  Implementation of Member : ParProp
		  /// </summary>
		  [System.Runtime.InteropServices.ComAliasName("RTFENGINECOMLib.GrRTFEngineParagraphProperties")]
		  public RTFENGINECOMLib.GrRTFEngineParagraphProperties ParProp;

		  /// <summary>  
		  ///  Implementation of Member : BaseStyleName
		  /// </summary>
		  [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
		  public string BaseStyleName;

		  /// <summary>  
		  ///  Implementation of Member : BaseStyleIndex
		  /// </summary>
		  public short BaseStyleIndex;

		  /// <summary>  
		  ///  Implementation of Member : NextStyleName
		  /// </summary>
		  [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
		  public string NextStyleName;

		  /// <summary>  
		  ///  Implementation of Member : NextStyleIndex
		  /// </summary>
		  public short NextStyleIndex;

		  /// <summary>  
		  ///  Implementation of Member : AutoUpdate
		  /// </summary>
		  public short AutoUpdate;

		  /// <summary>  
		  ///  Implementation of Member : Hidden
		  /// </summary>
		  public short Hidden;

		  /// <summary>  
		  ///  Implementation of Member : StyleRTFSpecs
		  /// </summary>
		  [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
		  public string StyleRTFSpecs;
	}


	/// <summary>  
	///  Implementation of struct : tagGrRTFEngineListProperties
	/// </summary>
	// 'struct tagGrRTFEngineListProperties'

	[System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=4)]
	public struct GrRTFEngineListProperties
	{
		  /// <summary>  
		  ///  Implementation of Member : ListID
		  /// </summary>
		  public short ListID;

		  /// <summary>  
		  ///  Implementation of Member : NumberOfLevels
		  /// </summary>
		  public short NumberOfLevels;

		  /// <summary>  
		  ///  Implementation of Member : ListNumberingType
		  /// </summary>
		  [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst=9, ArraySubType=(System.Runtime.InteropServices.UnmanagedType)80)]
		  public RTFENGINECOMLib.GrRtfEngineListNumberingConstants[] ListNumberingType;

		  /// <summary>  
		  ///  Implementation of Member : BulletType
		  /// </summary>
		  public RTFENGINECOMLib.GrRtfEngineBulletTypeConstants BulletType;

		  /// <summary>  
		  ///  Implementation of Member : Justify
		  /// </summary>
		  public RTFENGINECOMLib.GrRtfEngineListJustifyConstants Justify;

		  /// <summary>  
		  ///  Implementation of Member : ListSeparator
		  /// </summary>
		  public RTFENGINECOMLib.GrRtfEngineListSeparatorConstants ListSeparator;

		  /// <summary>  
		  ///  Implementation of Member : ListName
		  /// </summary>
		  [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
		  public string ListName;

		  /// <summary>  
		  ///  Implementation of Member : Suffix
		  /// </summary>
		  [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
		  public string Suffix;
	}


	/// <summary>  
	///  Implementation of struct : tagGrRTFEngineTable
	/// </summary>
	// 'struct tagGrRTFEngineTable'

	[System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=8)]
	public struct tagGrRTFEngineTable
	{
		  /// <summary>  
		  ///  Implementation of Member : RowNo
		  /// </summary>
		  public short RowNo;

		  /// <summary>  
		  ///  Implementation of Member : ColumnNo
		  /// </summary>
		  public short ColumnNo;

		  /// <summary>  
		  ///  Implementation of Member : CellStatus
		  /// </summary>
		  public RTFENGINECOMLib.GrRtfEngineCellStatusConstants CellStatus;

		  /// <summary>  
		  ///  Implementation of Member : Contents
		  /// </summary>
		  [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
		  public string Contents;

		  /// <summary>  
		  ///  Implementation of Member : TitleRow
		  /// </summary>
		  public short TitleRow;

		  /// <summary>  
		  ///  Implementation of Member : StartMergeCellRow
		  /// </summary>
		  public short StartMergeCellRow;

		  /// <summary>  
		  ///  Implementation of Member : StartMergeCellColumn
		  /// </summary>
		  public short StartMergeCellColumn;

		  /// <summary>  
		  ///  Implementation of Member : StyleIndex
		  /// </summary>
		  public short StyleIndex;

		  /// <summary>  
		  ///  Implementation of Member : CellStyle
		  /// </summary>
		  [System.Runtime.InteropServices.ComAliasName("RTFENGINECOMLib.GrRTFEngineStyleSheet")]
		  public RTFENGINECOMLib.GrRTFEngineStyleSheet CellStyle;

		  /// <summary>  
		  ///  Implementation of Member : VertAlign
		  /// </summary>
		  public RTFENGINECOMLib.GrRtfEngineCellVertTextAlignConstants VertAlign;
	}


	/// <summary>  
	///  Implementation of struct : tagGrRTFEngineTableColumnInfo
	/// </summary>
	// 'struct tagGrRTFEngineTableColumnInfo'

	[System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=8)]
	public struct GrRTFEngineTableColumnInfo
	{
		  /// <summary>  
		  ///  Implementation of Member : Width
		  /// </summary>
		  public double Width;

		  /// <summary>  
		  ///  Implementation of Member : StyleIndex
		  /// </summary>
		  public short StyleIndex;

		  /// <summary>  
		  ///  Implementation of Member : ColumnStyle
		  /// </summary>
		  [System.Runtime.InteropServices.ComAliasName("RTFENGINECOMLib.GrRTFEngineStyleSheet")]
		  public RTFENGINECOMLib.GrRTFEngineStyleSheet ColumnStyle;

		  /// <summary>  
		  ///  Implementation of Member : RowsNo
		  /// </summary>
		  public short RowsNo;

		  /// <summary>  
		  ///  Implementation of Member : Cell
		  /// </summary>
		  [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.SafeArray, SafeArraySubType=System.Runtime.InteropServices.VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(RTFENGINECOMLib.GrRTFEngineTableCellInfo))]
		  public System.Array Cell;

		  /// <summary>  
		  ///  Implementation of Member : NumericFormats
		  /// </summary>
		  public int NumericFormats;
	}


	/// <summary>  
	///  Implementation of struct : tagGrRTFEngineTableProperties
	/// </summary>
	// 'struct tagGrRTFEngineTableProperties'

	[System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=8)]
	public struct tagGrRTFEngineTableProperties
	{
		  /// <summary>  
		  ///  Implementation of Member : NumericData
		  /// </summary>
		  public short NumericData;

		  /// <summary>  
		  ///  Implementation of Member : ColumnsNo
		  /// </summary>
		  public short ColumnsNo;

		  /// <summary>  
		  ///  Implementation of Member : ColumnInfo
		  /// </summary>
		  [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.SafeArray, SafeArraySubType=System.Runtime.InteropServices.VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(RTFENGINECOMLib.GrRTFEngineTableColumnInfo))]
		  public System.Array ColumnInfo;

		  /// <summary>  
		  ///  Implementation of Member : DisplayedColumnsNo
		  /// </summary>
		  public short DisplayedColumnsNo;

		  /// <summary>  
		  ///  Implementation of Member : FirstReusedColumnNo
		  /// </summary>
		  public short FirstReusedColumnNo;

		  /// <summary>  
		  ///  Implementation of Member : RowSeparator
		  /// </summary>
		  public RTFENGINECOMLib.GrRtfEngineRowSeparatorConstants RowSeparator;

		  /// <summary>  
		  ///  Implementation of Member : VirtualSeparator
		  /// </summary>
		  [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
		  public string VirtualSeparator;

		  /// <summary>  
		  ///  Implementation of Member : SpecialStyleForNextLine
		  /// </summary>
		  public short SpecialStyleForNextLine;

		  /// <summary>  
		  ///  Implementation of Member : SpecialTexture
		  /// </summary>
		  public RTFENGINECOMLib.tagGrRTFEngineTextureInfo SpecialTexture;

		  /// <summary>  
		  ///  Implementation of Member : SpecialBorderStyle
		  /// </summary>
		  public RTFENGINECOMLib.GrRtfEngineBorderStyleConstants SpecialBorderStyle;

		  /// <summary>  
		  ///  Implementation of Member : SpecialBorders
		  /// </summary>
		  public short SpecialBorders;

		  /// <summary>  
		  ///  Implementation of Member : SubstType
		  /// </summary>
		  public RTFENGINECOMLib.GrRtfEngineSubstitutionTypeConstants SubstType;

		  /// <summary>  
		  ///  Implementation of Member : Value
		  /// </summary>
		  public double Value;

		  /// <summary>  
		  ///  Implementation of Member : SubstValue
		  /// </summary>
		  [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
		  public string SubstValue;
	}



	/// <summary>
	/// Callback interface through which the engine reports errors to managed code. InterfaceType 2
	/// is ComInterfaceType.InterfaceIsIDispatch, so this is a pure dispinterface: the engine
	/// reaches each member through IDispatch::Invoke by its DispId, not through a vtable slot.
	/// Member order and managed names therefore do not bind the call, but the DispId values and the
	/// parameter types do. The Guid must stay equal to the interface identifier the engine uses
	/// when it looks for an event sink, or a sink built on this interface will not be recognised.
	/// TypeLibType 0x1090 combines the flags 0x1000 (FDispatchable), 0x80 (FNonExtensible) and 0x10
	/// (FHidden), i.e. 4096 + 128 + 16 = 4240. The delegate declared below has the same parameter
	/// list as RTFEngineError, so both must be changed together if the signature ever changes.
	/// </summary>
	[System.Runtime.InteropServices.ComImport, 
	 System.Runtime.InteropServices.Guid("ACB49D79-44CB-49FC-B31D-4E0F3F9106BA"), 
	 System.Runtime.InteropServices.InterfaceType((short)2), 
	 System.Runtime.InteropServices.TypeLibType((short)0x1090)]
	public interface IGrRtfDocumentEngineEvent
	{
		/// <summary>
		/// Raised by the engine with DispId 1; a managed sink receives the call only while that id
		/// is unchanged, and giving another member the same id would make the dispatch ambiguous.
		/// EventID is a 16-bit short, so the codes it carries lie in -32768..32767, and it arrives
		/// as a VT_I2 argument. EventDescription is marshalled as a BSTR and arrives as a managed
		/// string, which may be empty or null. Both parameters are In only, so changes a handler
		/// makes to them are not passed back to the engine. InternalCall marks the body as supplied
		/// by the runtime's COM interop layer rather than by managed code, which is why the method
		/// has no implementation here.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1)]
		void RTFEngineError(
			[System.Runtime.InteropServices.In]
			short EventID, 
			[System.Runtime.InteropServices.In][System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
			string EventDescription);
	}

	/// <summary>
	///  IGrRtfDocumentEngineEvent_RTFEngineError:
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void IGrRtfDocumentEngineEvent_RTFEngineErrorEventHandler(
		[System.Runtime.InteropServices.In]
		short EventID, 
		[System.Runtime.InteropServices.In][System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
		string EventDescription);
}
