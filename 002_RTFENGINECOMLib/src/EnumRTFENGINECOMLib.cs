/*
 * Declares the numeric constants that callers of the RTF engine pass for file access, alignment,
 * borders, bullets, fields, fonts, headers and footers, images, lists, notes, paper, sections,
 * shapes, tabs, tables of contents and widths. Every enum but two carries a Guid attribute, which
 * gives it a fixed identity when the assembly is exported to a COM type library. Several enums add
 * alias members that reuse an existing value, so both names compare equal and Enum.GetName returns
 * only one of them. Where members are distinct powers of two, they combine with bitwise OR, and a
 * member of -1 has every bit set.
 */
using System;
using System.Runtime.InteropServices;

namespace RTFENGINECOMLib
{
	/// <summary>
	/// The Guid attribute fixes this enum's identity in an exported COM type library, so changing
	/// it breaks clients compiled against the earlier identifier. The members start at 1, so
	/// default(GrRtfEngineAccessModeConstants), the value of an unset field, is 0 and matches no
	/// member.
	/// </summary>
	[Guid("238B8973-A043-4C22-BA67-8F917A7F9752")]
	public enum GrRtfEngineAccessModeConstants
	{
		greamcAccessMode_Overwrite = 1, 
		greamcAccessMode_CreateSafe = 2, 
		greamcAccessMode_Append = 3, 
		greamcAccessMode_AppendOrCreate = 4
	}
	
	/// <summary>
	/// Alias members share values with the first four, so in a switch over this enum only one name
	/// per value can be a case label. Listing both greatcAlignType_Left and rtfAlignLeft is a
	/// compile error because both are 1.
	/// </summary>
	[Guid("33F662C8-60FE-40EC-8741-5A99EC2C0FBE")]
	public enum GrRtfEngineAlignTypeConstants
	{
		greatcAlignType_Left = 1, 
		greatcAlignType_Right = 2, 
		greatcAlignType_Center = 3, 
		greatcAlignType_Justify = 4,
		// Names the VB code uses for the same alignments; "J" (justifié) maps to rtfAlignDecimal.
		rtfAlignLeft = 1, 
		rtfAlignRight = 2, 
		rtfAlignCentered = 3, 
		rtfAlignDecimal = 4, 
		grAlignLeft = 1, 
		grAlignRight = 2
	}
	
	[Guid("ED3616AD-90D2-4A56-9DAD-69E1405DEA35")]
	public enum GrRtfEngineBitmapInfoConstants
	{
		/// <summary>
		/// The members are powers of two with 3 unused, so they can be OR-ed. For example,
		/// BitsPixel | Planes gives 3, which no single member names.
		/// </summary>
		grebmpiBitmapInfo_WBMBitsPixel = 1, 
		grebmpiBitmapInfo_WBMPlanes = 2, 
		grebmpiBitmapInfo_WBMWidthBytes = 4
	}
	
	[Guid("D5C981E7-938B-4E97-9FBE-8A656C3CE128")]
	public enum GrRtfEngineBorderDestinationConstants
	{
		/// <summary>
		/// None is 0, so an unset field of this type already reads as None.
		/// </summary>
		grebdcBorderDestination_None = 0, 
		grebdcBorderDestination_Paragraph = 1, 
		grebdcBorderDestination_Cell = 2, 
		grebdcBorderDestination_Table = 3, 
		grebdcBorderDestination_Page = 4
	}
	
	[Guid("1E2ABDBD-76B0-45B7-A198-53EDE5054D8D")]
	public enum GrRtfEngineBorderStyleConstants
	{
		/// <summary>
		/// No member has the value 2, so the numbers run 0, 1, then 3 through 25. A cast such as
		/// (GrRtfEngineBorderStyleConstants)2 compiles but names no style, and ToString returns
		/// "2".
		/// </summary>
		grebscBorderStyle_None = 0, 
		grebscBorderStyle_Single = 1, 
		grebscBorderStyle_Shadowed = 3, 
		grebscBorderStyle_Double = 4, 
		grebscBorderStyle_Dot = 5, 
		grebscBorderStyle_Dashed = 6, 
		grebscBorderStyle_Hairline = 7, 
		grebscBorderStyle_DashSmall = 8, 
		grebscBorderStyle_DotDash = 9, 
		grebscBorderStyle_DotDotDash = 10, 
		grebscBorderStyle_Triple = 11, 
		grebscBorderStyle_DoubleThkThnS = 12, 
		grebscBorderStyle_DoubleThnThkS = 13, 
		grebscBorderStyle_TripleThnThkThnS = 14, 
		grebscBorderStyle_DoubleThkThnM = 15, 
		grebscBorderStyle_DoubleThnThkM = 16, 
		grebscBorderStyle_TripleThnThkThnM = 17, 
		grebscBorderStyle_DoubleThkThnL = 18, 
		grebscBorderStyle_DoubleThnThkL = 19, 
		grebscBorderStyle_TripleThnThkThnL = 20, 
		grebscBorderStyle_Wavy = 21, 
		grebscBorderStyle_DoubleWavy = 22, 
		grebscBorderStyle_Striped = 23, 
		grebscBorderStyle_Emboss3D = 24, 
		grebscBorderStyle_Engrave = 25
	}
	
	[Guid("73E7A541-8433-48C2-9E5E-AC0B0FDA27AB")]
	public enum GrRtfEngineBorderTypeConstants
	{
		/// <summary>
		/// Every side is its own bit, so sides combine with OR: Left | Top is 5. All is -1, which
		/// sets every bit, so a test such as (value &amp; grebtcBorderType_Bottom) != 0 is true for
		/// All. The enum has no Flags attribute, so ToString of a combination like 5 prints the
		/// number, not the names.
		/// </summary>
		grebtcBorderType_None = 0, 
		grebtcBorderType_Left = 1, 
		grebtcBorderType_Right = 2, 
		grebtcBorderType_Top = 4, 
		grebtcBorderType_Bottom = 8, 
		grebtcBorderType_Horizontal = 16, 
		grebtcBorderType_Vertical = 32, 
		grebtcBorderType_Group = 64, 
		grebtcBorderType_All = -1
	}
	
	[Guid("187D03CC-09E2-4AAD-9FCE-4F5AF48D4359")]
	public enum GrRtfEngineBorderWidthConstants
	{
		/// <summary>
		/// Each value is a running index, not a width. grebwcBorderWidth_150PT is 5 and
		/// grebwcBorderWidth_600PT is 10, so a width in points cannot be computed from the number.
		/// It has to be mapped member by member.
		/// </summary>
		grebwcBorderWidth_None = 0, 
		grebwcBorderWidth_025PT = 1, 
		grebwcBorderWidth_050PT = 2, 
		grebwcBorderWidth_075PT = 3, 
		grebwcBorderWidth_100PT = 4, 
		grebwcBorderWidth_150PT = 5, 
		grebwcBorderWidth_200PT = 6, 
		grebwcBorderWidth_225PT = 7, 
		grebwcBorderWidth_300PT = 8, 
		grebwcBorderWidth_450PT = 9, 
		grebwcBorderWidth_600PT = 10
	}
	
	[Guid("B146838A-D8B5-4AAB-8CAE-C430775DA656")]
	public enum GrRtfEngineBulletTypeConstants
	{
		/// <summary>
		/// Every member except None is negative. A check such as value &gt; 0 matches none of them,
		/// so test against None to tell whether a bullet is set.
		/// </summary>
		grebtcBulletType_None = 0, 
		grebtcBulletType_Bullet = -3913, 
		grebtcBulletType_Diamond = -3928, 
		grebtcBulletType_SmallSquare = -3929, 
		grebtcBulletType_BigSquare = -3983, 
		grebtcBulletType_Clubs = -3978, 
		grebtcBulletType_Arrow = -3880, 
		grebtcBulletType_DoubleArrow = -3874, 
		grebtcBulletType_CheckMark = -3844
	}
	
	[Guid("6FE8503D-5C35-4D72-AE60-215AA5BE8BC2")]
	public enum GrRtfEngineCellNumericFormatConstants
	{
		/// <summary>
		/// None is 0 and the other members are single bits that can be combined. For example,
		/// Substitution | AllignRight is 5, and (value &amp; grenfcCellNumericFormat_NotationE) !=
		/// 0 tests one option.
		/// </summary>
		grenfcCellNumericFormat_None = 0, 
		grenfcCellNumericFormat_Substitution = 1, 
		grenfcCellNumericFormat_NotationE = 2, 
		grenfcCellNumericFormat_AllignRight = 4
	}
	
	[Guid("F939FE3C-1C71-47B9-9F87-83292C05DC71")]
	public enum GrRtfEngineCellStatusConstants
	{
		/// <summary>
		/// The three states are exclusive values, not bits. Normal is 0, so an unset field reads as
		/// Normal.
		/// </summary>
		grecscCellStatus_Normal = 0, 
		grecscCellStatus_Deleted = 1, 
		grecscCellStatus_Merged = 2
	}
	
	[Guid("B47C6C6F-4757-4DC6-8580-3535B2978A20")]
	public enum GrRtfEngineCellVertTextAlignConstants
	{
		/// <summary>
		/// These values are single choices, not flags. 3 is unused, and OR-ing two members gives a
		/// third: TopAligned | LeftAlign_BottomUp is 4 | 1 = 5, which is VerticallyCentered.
		/// </summary>
		grecvtacCellVertTextAlign_Normal = 0, 
		grecvtacCellVertTextAlign_LeftAlign_BottomUp = 1, 
		grecvtacCellVertTextAlign_RightAlign_TopDown = 2, 
		grecvtacCellVertTextAlign_TopAligned = 4, 
		grecvtacCellVertTextAlign_VerticallyCentered = 5, 
		grecvtacCellVertTextAlign_BottomAligned = 6
	}
	
	[Guid("93ACA865-9996-4E70-9854-7A87D52654BC")]
	public enum GrRtfEngineDestinationStateConstants
	{
		/// <summary>
		/// The states run from 1 to 18 without gaps and are exclusive, not bits. OR-ing two gives
		/// another state: FontTable | ColorTable is 1 | 2 = 3, which is ListTable.
		/// </summary>
		gredscDestinationState_FontTable = 1, 
		gredscDestinationState_ColorTable = 2, 
		gredscDestinationState_ListTable = 3, 
		gredscDestinationState_StyleSheet = 4, 
		gredscDestinationState_RTFHeader = 5, 
		gredscDestinationState_Normal = 6, 
		gredscDestinationState_Skip = 7, 
		gredscDestinationState_Header = 8, 
		gredscDestinationState_Footer = 9, 
		gredscDestinationState_FootNote = 10, 
		gredscDestinationState_EndNote = 11, 
		gredscDestinationState_DirectAccessTable = 12, 
		gredscDestinationState_DirectAccessTableCell = 13, 
		gredscDestinationState_SequentialAccessTable = 14, 
		gredscDestinationState_SequentialAccess_DEF_Table = 15, 
		gredscDestinationState_Selection = 16, 
		gredscDestinationState_Bookmark = 17, 
		gredscDestinationState_Shape = 18
	}
	
	[Guid("45F37D85-0550-445E-9D4E-43FC4119B1A8")]
	public enum GrRtfEngineFieldTypeConstants
	{
		/// <summary>
		/// The fields run from 1 through 42 without gaps.
		/// </summary>
		greftcFieldType_TodayDate = 1, 
		greftcFieldType_CreateDate = 2, 
		greftcFieldType_PrintDate = 3, 
		greftcFieldType_SaveDate = 4, 
		greftcFieldType_CurrentTime = 5, 
		greftcFieldType_TotalEditTime = 6, 
		greftcFieldType_Author = 7, 
		greftcFieldType_Comments = 8, 
		greftcFieldType_FileName = 9, 
		greftcFieldType_FileSize = 10, 
		greftcFieldType_Keywords = 11, 
		greftcFieldType_LastSavedBy = 12, 
		greftcFieldType_NumChars = 13, 
		greftcFieldType_NumPages = 14, 
		greftcFieldType_NumWords = 15, 
		greftcFieldType_Subject = 16, 
		greftcFieldType_Title = 17, 
		greftcFieldType_Equation = 18, 
		greftcFieldType_IndexEntry = 19, 
		greftcFieldType_Symbol = 20, 
		greftcFieldType_Index = 21, 
		greftcFieldType_TOC = 22, 
		greftcFieldType_Hyperlink = 23, 
		greftcFieldType_IncludePict = 24, 
		greftcFieldType_IncludeText = 25, 
		greftcFieldType_Link = 26, 
		greftcFieldType_NoteRef = 27, 
		greftcFieldType_PageRef = 28, 
		greftcFieldType_Ref = 29, 
		greftcFieldType_AutoNumOut = 30, 
		greftcFieldType_AutoNum = 31, 
		greftcFieldType_ListNum = 32, 
		greftcFieldType_Page = 33, 
		greftcFieldType_Section = 34, 
		greftcFieldType_SectionPages = 35, 
		greftcFieldType_SequenceNumber = 36, 
		greftcFieldType_UserAddress = 37, 
		greftcFieldType_UserName = 38, 
		greftcFieldType_Tab = 39, 
		greftcFieldType_Linefeed = 40, 
		greftcFieldType_Par = 41, 
		greftcFieldType_NewPage = 42, 
		/// <summary>
		/// MaxValue sits one above the last field, so a range check such as value &gt;= TodayDate
		/// &amp;&amp; value &lt; MaxValue admits exactly 1 through 42.
		/// </summary>
		greftcFieldType_MaxValue = 43
	}
	
	[Guid("23C3B4B8-B031-49F8-B86C-6EDB89282626")]
	public enum GrRtfEngineFileSystemConstants
	{
		/// <summary>
		/// MACFS is 0, so an unset field of this type reads as MACFS, not as an absent file system.
		/// </summary>
		greFileSystemType_MACFS = 0, 
		greFileSystemType_MSDOSFS = 1, 
		greFileSystemType_NTFS = 2, 
		greFileSystemType_HPFS = 3, 
		greFileSystemType_NETWORKFS = 4
	}
	
	[Guid("2146FE27-A704-40CF-897A-6FDA16078B01")]
	public enum GrRtfEngineFontAttributesConstants
	{
		/// <summary>
		/// Normal is 0 and each other attribute is one bit from 1 to 4096, so attributes combine
		/// with OR. Bold | Italic | Underline is 7, and (value &amp; grefacFontAttributes_Strike)
		/// != 0 tests one attribute.
		/// </summary>
		grefacFontAttributes_Normal = 0, 
		grefacFontAttributes_Bold = 1, 
		grefacFontAttributes_Italic = 2, 
		grefacFontAttributes_Underline = 4, 
		grefacFontAttributes_Smallcaps = 8, 
		grefacFontAttributes_Superscript = 16, 
		grefacFontAttributes_Subscript = 32, 
		grefacFontAttributes_Allcaps = 64, 
		grefacFontAttributes_Emboss = 128, 
		grefacFontAttributes_Engrave = 256, 
		grefacFontAttributes_Outline = 512, 
		grefacFontAttributes_Strike = 1024, 
		grefacFontAttributes_Strikedbl = 2048, 
		grefacFontAttributes_Shadow = 4096,
		// Names the VB code uses for the plain, bold and italic flags.
		GrRtfEnginePlainAttrib = 0, 
		GrRtfEngineBoldAttrib = 1, 
		GrRtfEngineItalicAttrib = 2
	}
	
	[Guid("B969ABBC-D904-47C8-9885-A238DAA0F3B3")]
	public enum GrRtfEngineFooterLocationConstants
	{
		/// <summary>
		/// The four locations are exclusive values from 1 to 4, so they cannot be OR-ed together.
		/// </summary>
		greflcFooter_AllPages = 1, 
		greflcFooter_LeftPages = 2, 
		greflcFooter_RightPages = 3, 
		greflcFooter_FirstPages = 4,
		// The name the VB code uses: a footer on every page, in the bottom margin.
		GrRtfEngineFooterFixedToFirstPageMargin = 1
	}
	
	[Guid("0B360EEA-342D-49D2-A3E0-DFECFF50120C")]
	public enum GrRtfEngineHeaderLocationConstants
	{
		/// <summary>
		/// The header locations use the same numbers as the footer locations, but the two enums are
		/// distinct types. Passing one where the other is expected needs an explicit cast.
		/// </summary>
		grehlcHeader_AllPages = 1, 
		grehlcHeader_LeftPages = 2, 
		grehlcHeader_RightPages = 3, 
		grehlcHeader_FirstPages = 4,
		// The name the VB code uses: a header on every page, in the top margin.
		GrRtfEngineHeaderFixedToFirstPageMargin = 1
	}
	
	[Guid("B3A9510A-42BC-40AE-B36C-B7535E3E2608")]
	public enum GrRtfEngineHeaderPagePartsConstants
	{
		/// <summary>
		/// Each page part is one bit from 1 to 64, so parts combine with OR: Study | Title is 5.
		/// All is -1, which sets every bit, so any test of one part against All succeeds.
		/// </summary>
		grehppcHeaderPageParts_Study = 1, 
		grehppcHeaderPageParts_Company = 2, 
		grehppcHeaderPageParts_Title = 4, 
		grehppcHeaderPageParts_DateTime = 8, 
		grehppcHeaderPageParts_Remarks = 16, 
		grehppcHeaderPageParts_Revisions = 32, 
		grehppcHeaderPageParts_JumpLine = 64, 
		grehppcHeaderPageParts_All = -1
	}
	
	[Guid("EE2C0FB8-D72D-4F0B-A88B-B9191D5107EF")]
	public enum GrRtfEngineImageFormatConstants
	{
		/// <summary>
		/// The formats are exclusive values from 1 to 8. The alias at the end reuses JPG's 3 and
		/// adds no new format.
		/// </summary>
		greimfcImageFormat_WMF = 1, 
		greimfcImageFormat_EMF = 2, 
		greimfcImageFormat_JPG = 3, 
		greimfcImageFormat_BMP = 4, 
		greimfcImageFormat_GIF = 5, 
		greimfcImageFormat_PCX = 6, 
		greimfcImageFormat_TGA = 7, 
		greimfcImageFormat_TIF = 8,
		// The name the VB code uses.
		gtf_EIF_JPG = 3
	}
	
	[Guid("F2BBB1E5-9A37-4103-845E-7F45EA7C9C1F")]
	public enum GrRtfEngineImageSizeConstants
	{
		/// <summary>
		/// The three units are exclusive choices. The alias reuses cm's value 1.
		/// </summary>
		greimsImageSize_cm = 1, 
		greimsImageSize_Twips = 2, 
		greimsImageSize_Scale = 3,
		// The name the VB code uses: a fixed size in cm.
		gtf_EIS_FIXED = 1
	}
	
	[Guid("A19562BE-D351-4B55-8F50-235BC92B1549")]
	public enum GrRtfEngineListJustifyConstants
	{
		/// <summary>
		/// The values start at 0, so an unset field reads as Left.
		/// </summary>
		greljcListJustify_Left = 0, 
		greljcListJustify_Center = 1, 
		greljcListJustify_Right = 2
	}
	
	[Guid("1D8A9E8B-D108-42F8-A491-D4767BF4554E")]
	public enum GrRtfEngineListLevelConstants
	{
		/// <summary>
		/// The levels are zero-based: level n has the value n - 1, so Level1 is 0 and Level9 is 8.
		/// An unset field reads as Level1.
		/// </summary>
		grellcListLevel_Level1 = 0, 
		grellcListLevel_Level2 = 1, 
		grellcListLevel_Level3 = 2, 
		grellcListLevel_Level4 = 3, 
		grellcListLevel_Level5 = 4, 
		grellcListLevel_Level6 = 5, 
		grellcListLevel_Level7 = 6, 
		grellcListLevel_Level8 = 7, 
		grellcListLevel_Level9 = 8
	}
	
	[Guid("39598886-8D5B-45E9-A5E6-9424F8ED5152")]
	public enum GrRtfEngineListNumberingConstants
	{
		/// <summary>
		/// The values are not contiguous: 0 to 7, then 22, 23 and 255. Looping by incrementing from
		/// Arabic to None passes through many unnamed values, so use Enum.GetValues to visit only
		/// the members.
		/// </summary>
		grelncListNumbering_Arabic = 0, 
		grelncListNumbering_RomanUpper = 1, 
		grelncListNumbering_RomanLower = 2, 
		grelncListNumbering_LetterUper = 3, 
		grelncListNumbering_LetterLower = 4, 
		grelncListNumbering_Ordinal = 5, 
		grelncListNumbering_Cardinal = 6, 
		grelncListNumbering_OrdinalText = 7, 
		grelncListNumbering_ZeroArabic = 22, 
		grelncListNumbering_Bullet = 23, 
		grelncListNumbering_None = 255
	}
	
	[Guid("5F403F94-CC54-411B-9F3D-1FB53E397CCC")]
	public enum GrRtfEngineListSeparatorConstants
	{
		/// <summary>
		/// FollowTab is 0, so an unset separator reads as a tab.
		/// </summary>
		grelscListSeparator_FollowTab = 0, 
		grelscListSeparator_FollowSpace = 1, 
		grelscListSeparator_FollowNothing = 2
	}
	
	[Guid("92632165-92D3-46E8-9729-DB5C7F72DFD3")]
	public enum GrRtfEngineNotePositionConstants
	{
		/// <summary>
		/// The positions are exclusive values from 1 to 5. Both aliases reuse Bottom's 2, so the
		/// three names compare equal.
		/// </summary>
		grenpcNotePosition_Default = 1, 
		grenpcNotePosition_Bottom = 2, 
		grenpcNotePosition_BeneathText = 3, 
		grenpcNotePosition_EndSection = 4, 
		grenpcNotePosition_EndDocument = 5,
		// Names the VB code uses for footnotes and endnotes at the bottom of the page.
		GrRtfEngineFootnoteBottomPage = 2, 
		GrRtfEngineFooterBottomPage = 2
	}
	
	[Guid("DE27B215-0A14-4AB3-A6C4-4FCE30E3BA49")]
	public enum GrRtfEnginePageNumberFormatConstants
	{
		/// <summary>
		/// The formats are exclusive values from 1 to 5, and no member is 0.
		/// </summary>
		grepnfcPageNumberFormat_Decimal = 1, 
		grepnfcPageNumberFormat_URoman = 2, 
		grepnfcPageNumberFormat_LRoman = 3, 
		grepnfcPageNumberFormat_ULetter = 4, 
		grepnfcPageNumberFormat_LLetter = 5
	}
	
	[Guid("BFB3ADC4-B0D0-4DC5-85BF-916E1C53D4B1")]
	public enum GrRtfEnginePaperSizeConstants
	{
		/// <summary>
		/// Custom is 1. Each named size takes an even value, and its H partner takes the next odd
		/// value: A5 is 2 with A5H 3, A4 is 4 with A4H 5, up to Envelope7 at 26 with Envelope7H 27.
		/// </summary>
		grepscPaperSize_Custom = 1, 
		grepscPaperSize_A5 = 2, 
		grepscPaperSize_A5H = 3, 
		grepscPaperSize_A4 = 4, 
		grepscPaperSize_A4H = 5, 
		grepscPaperSize_A3 = 6, 
		grepscPaperSize_A3H = 7, 
		grepscPaperSize_B5 = 8, 
		grepscPaperSize_B5H = 9, 
		grepscPaperSize_Legal = 10, 
		grepscPaperSize_LegalH = 11, 
		grepscPaperSize_Letter = 12, 
		grepscPaperSize_LetterH = 13, 
		grepscPaperSize_Executive = 14, 
		grepscPaperSize_ExecutiveH = 15, 
		grepscPaperSize_Envelope9 = 16, 
		grepscPaperSize_Envelope9H = 17, 
		grepscPaperSize_Envelope10 = 18, 
		grepscPaperSize_Envelope10H = 19, 
		grepscPaperSize_EnvelopeDL = 20, 
		grepscPaperSize_EnvelopeDLH = 21, 
		grepscPaperSize_EnvelopeC5 = 22, 
		grepscPaperSize_EnvelopeC5H = 23, 
		grepscPaperSize_EnvelopeB5 = 24, 
		grepscPaperSize_EnvelopeB5H = 25, 
		grepscPaperSize_Envelope7 = 26, 
		grepscPaperSize_Envelope7H = 27,
		// Names the VB code uses: Env4 is C4 (the next free value), Env5 C5, Env6 DL; gtf_EOSLANDSCAPE_A4 is A4 landscape.
		GrRtfEnginePaperSizeEnv4 = 28, 
		GrRtfEnginePaperSizeEnv5 = 22, 
		GrRtfEnginePaperSizeEnv6 = 20, 
		/// <summary>
		/// Executive reuses grepscPaperSize_Executive's 14, and gtf_EOSLANDSCAPE_A4 reuses
		/// grepscPaperSize_A4H's 5, so each pair is one value under two names.
		/// </summary>
		GrRtfEnginePaperSizeExecutive = 14, 
		gtf_EOSLANDSCAPE_A4 = 5
	}
	
	[Guid("D875E09E-EFA4-4854-8130-6FD1EB401BCC")]
	public enum GrRtfEnginePredefinedFooterConstants
	{
		/// <summary>
		/// UserDefined is 0, so an unset field selects it.
		/// </summary>
		grepfcFooter_UserDefined = 0, 
		grepfcFooter_Border = 1, 
		grepfcFooter_Table = 2,
		// The name the VB code uses: the given texts as they are, with no rule or table.
		GrRtfEnginePredefinedFooterHelp = 3
	}
	
	[Guid("A23D48F3-614A-4287-8D0D-410BB92165D1")]
	public enum GrRtfEnginePredefinedHeaderConstants
	{
		/// <summary>
		/// The header constants mirror the footer constants at 0 and 3 but differ at 2, where
		/// Product stands where the footer has Table.
		/// </summary>
		grephcHeader_UserDefined = 0, 
		grephcHeader_Border = 1, 
		grephcHeader_Product = 2,
		// The name the VB code uses: the given texts as they are, with no rule or table.
		GrRtfEnginePredefinedHeaderHelp = 3
	}
	
	[Guid("E8A7EB06-5812-495C-A27D-497BC9734CE1")]
	public enum GrRtfEngineRowSeparatorConstants
	{
		/// <summary>
		/// The separators are exclusive values from 1 to 4, and no member is 0.
		/// </summary>
		grerscRowSeparator_Null = 1, 
		grerscRowSeparator_Border = 2, 
		grerscRowSeparator_Line = 3, 
		grerscRowSeparator_UserDefined = 4
	}
	
	[Guid("FDE29691-4784-46DE-B27F-E0B12C30E22A")]
	public enum GrRtfEngineSectionBreakTypeConstants
	{
		/// <summary>
		/// The break kinds are exclusive values from 1 to 5. An unset field reads as 0, which is
		/// not None; None is 1.
		/// </summary>
		gresbtcSectionBreak_None = 1, 
		gresbtcSectionBreak_Column = 2, 
		gresbtcSectionBreak_Even = 3, 
		gresbtcSectionBreak_Odd = 4, 
		gresbtcSectionBreak_Page = 5
	}
	
	[Guid("7E8CC7A3-09D3-4FA3-A577-5345012B1513")]
	public enum GrRtfEngineSectionJumpConstants
	{
		/// <summary>
		/// There are only two choices, 1 and 2. An unset field reads as 0, which names neither.
		/// </summary>
		gresjcSectionJump_NoBreak = 1, 
		gresjcSectionJump_PageJump = 2
	}
	
	[Guid("74050182-668A-4BD5-A98D-C887835E4B61")]
	public enum GrRtfEngineShapeFillTypeConstants
	{
		/// <summary>
		/// The fill kinds run from 0 to 7 and are exclusive. Solid is 0, so an unset fill reads as
		/// Solid.
		/// </summary>
		gresftcShapeFillType_Solid = 0, 
		gresftcShapeFillType_Pattern = 1, 
		gresftcShapeFillType_Texture = 2, 
		gresftcShapeFillType_Picture = 3, 
		gresftcShapeFillType_ShadeStart2End = 4, 
		gresftcShapeFillType_Rect2End = 5, 
		gresftcShapeFillType_Out2End = 6, 
		gresftcShapeFillType_Angle = 7
	}
	
	[Guid("8130F1E8-B967-468A-B3D8-8E6F1AA2860E")]
	public enum GrRtfEngineShapeHorizontalOriginConstants
	{
		/// <summary>
		/// The origins are exclusive values from 1 to 3.
		/// </summary>
		greshocShapeHorizontalOrigin_FromColumn = 1, 
		greshocShapeHorizontalOrigin_FromPage = 2, 
		greshocShapeHorizontalOrigin_FromMargin = 3
	}
	
	[Guid("2C067127-D7F8-4F5A-9240-9E87E56B2C4F")]
	public enum GrRtfEngineShapeTextFlowConstants
	{
		/// <summary>
		/// The flows run from 0 to 4 and are exclusive. HorizontalNonASCII is 0, so it is what an
		/// unset field holds.
		/// </summary>
		grestfcShapeTextFlow_HorizontalNonASCII = 0, 
		grestfcShapeTextFlow_Top2BottomASCII = 1, 
		grestfcShapeTextFlow_Bottom2TopNonASCII = 2, 
		grestfcShapeTextFlow_Top2BottomNonASCII = 3, 
		grestfcShapeTextFlow_HorizontalASCII = 4
	}
	
	[Guid("D24D2E5E-217A-44AD-BBCA-7DF2A1E40300")]
	public enum GrRtfEngineShapeTypeConstants
	{
		/// <summary>
		/// The shape values are sparse (1 to 4, 7, 8, 13, 14, 19, 20, 41 to 43, 75, 106, 136, 202).
		/// An arbitrary int in that span often names no shape, so check it with Enum.IsDefined
		/// before casting.
		/// </summary>
		grestcShapeType_Rectangle = 1, 
		grestcShapeType_RoundRectangle = 2, 
		grestcShapeType_Ellipse = 3, 
		grestcShapeType_Diamond = 4, 
		grestcShapeType_Parallelogram = 7, 
		grestcShapeType_Trapezoid = 8, 
		grestcShapeType_Arrow = 13, 
		grestcShapeType_ThickArrow = 14, 
		grestcShapeType_Arc = 19, 
		grestcShapeType_Line = 20, 
		grestcShapeType_Callout1 = 41, 
		grestcShapeType_Callout2 = 42, 
		grestcShapeType_Callout3 = 43, 
		grestcShapeType_PictureFrame = 75, 
		grestcShapeType_CloudCallout = 106, 
		grestcShapeType_TextPlain = 136, 
		grestcShapeType_TextBox = 202
	}
	
	[Guid("83901C13-2601-46F0-BD69-74D0D80D2BCE")]
	public enum GrRtfEngineShapeVeritcalOriginConstants
	{
		/// <summary>
		/// This enum and GrRtfEngineShapeVerticalOriginConstants below have the same member names
		/// and values but are separate types. Moving a value from one to the other needs an
		/// explicit cast, for example through int.
		/// </summary>
		gresvocShapeVerticalOrigin_FromParagraph = 1, 
		gresvocShapeVerticalOrigin_FromPage = 2, 
		gresvocShapeVerticalOrigin_FromMargin = 3
	}
	
	/// <summary>
	/// It has no Guid attribute, unlike the enum above with the same members, so the two differ in
	/// how they appear when exported to COM.
	/// </summary>
	public enum GrRtfEngineShapeVerticalOriginConstants
	{
		gresvocShapeVerticalOrigin_FromParagraph = 1, 
		gresvocShapeVerticalOrigin_FromPage = 2, 
		gresvocShapeVerticalOrigin_FromMargin = 3
	}
	
	[Guid("F03402CD-C891-44C6-BBFB-74EAB62B7438")]
	public enum GrRtfEngineShapeWrapingStyleConstants
	{
		/// <summary>
		/// The wrapping styles are exclusive values from 1 to 5.
		/// </summary>
		greswscShapeWraptingStyle_TopBottom = 1, 
		greswscShapeWraptingStyle_Around = 2, 
		greswscShapeWraptingStyle_None = 3, 
		greswscShapeWraptingStyle_Tyght = 4, 
		greswscShapeWraptingStyle_Through = 5
	}
	
	[Guid("9454AAA4-AAA8-499C-A74E-A97D709CAD22")]
	public enum GrRtfEngineSubstitutionTypeConstants
	{
		/// <summary>
		/// None is 0, and the other members are single bits that can be OR-ed. For example, Equal |
		/// Inferior gives 3, which no single member names.
		/// </summary>
		grestcWSubstitutionType_None = 0, 
		grestcWSubstitutionType_Equal = 1, 
		grestcWSubstitutionType_Inferior = 2, 
		grestcWSubstitutionType_Superior = 4
	}
	
	[Guid("836786BC-5512-432B-9ED7-E068EC8C3EBD")]
	public enum GrRtfEngineTabLeaderConstants
	{
		/// <summary>
		/// None is 0, so an unset leader reads as no leader. The other leaders run from 1 to 5.
		/// </summary>
		gretlcTabLeader_None = 0, 
		gretlcTabLeader_Dots = 1, 
		gretlcTabLeader_Hypens = 2, 
		gretlcTabLeader_Underline = 3, 
		gretlcTabLeader_Thickline = 4, 
		gretlcTabLeader_Equalsign = 5
	}
	
	[Guid("9D9306B9-D4CE-4146-9940-8D77009ED801")]
	public enum GrRtfEngineTabTypeConstants
	{
		/// <summary>
		/// The tab types run from 1 to 5, so an unset field reads as 0 and matches no type.
		/// </summary>
		grettcTabType_Left = 1, 
		grettcTabType_Right = 2, 
		grettcTabType_Center = 3, 
		grettcTabType_Float = 4, 
		grettcTabType_Bar = 5
	}
	
	[Guid("DF37BF72-DC07-4106-8F7F-678A10E0F569")]
	public enum GrRtfEngineTableOfContentsConstants
	{
		/// <summary>
		/// The styles are exclusive values from 1 to 7.
		/// </summary>
		gretoccTOC_FromTemplate = 1, 
		gretoccTOC_Classic = 2, 
		gretoccTOC_Distinctive = 3, 
		gretoccTOC_Fancy = 4, 
		gretoccTOC_Modern = 5, 
		gretoccTOC_Formal = 6, 
		gretoccTOC_Simple = 7
	}
	
	[Guid("642ED3AE-8CE3-4206-90F2-9BAA626F9EE8")]
	public enum GrRtfEngineTextureTypeConstants
	{
		/// <summary>
		/// None is 0 and the patterns run contiguously to Shading at 13, so these values may be
		/// iterated by incrementing without meeting an unnamed one.
		/// </summary>
		gretxtcTextureType_None = 0, 
		gretxtcTextureType_Horiz = 1, 
		gretxtcTextureType_Vert = 2, 
		gretxtcTextureType_FwdDiag = 3, 
		gretxtcTextureType_BwdDiag = 4, 
		gretxtcTextureType_Cross = 5, 
		gretxtcTextureType_CrossDiag = 6, 
		gretxtcTextureType_DarkHoriz = 7, 
		gretxtcTextureType_DarkVert = 8, 
		gretxtcTextureType_DarkFwdDiag = 9, 
		gretxtcTextureType_DarkBckDiag = 10, 
		gretxtcTextureType_DarkCross = 11, 
		gretxtcTextureType_DarkCrossDiag = 12, 
		gretxtcTextureType_Shading = 13
	}
	
	[Guid("92AEF2A7-A267-4853-B48E-9169F24C7098")]
	public enum GrRtfEngineWidthConstants
	{
		/// <summary>
		/// Only two units exist, 1 and 2. An unset field reads as 0, which is neither.
		/// </summary>
		grewcWidth_CM = 1, 
		grewcWidth_Proportion = 2
	}
	
	/// <summary>
	/// Imported by the VB code (RTF_module.10.vb), which uses none of its members.
	/// </summary>
	public enum GrRtfEngineFontStyleConstants
	{
	}
	
}
