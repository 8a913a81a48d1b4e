/*
 * Declares the engine's call surface as a COM-style interface bound to a managed class, along with
 * an event interface, a table-cell record and a VB module of enum constants. Callers hold a
 * GrRtfDocumentEngine reference and create it with new. The CoClass attribute makes the compiler
 * construct the bound class and cast the result to this interface, so that class has to implement
 * it for the cast to succeed. Because the implementation is managed, strings, Arrays and structs
 * pass as ordinary references, and the MarshalAs, In and Out attributes only describe the COM
 * shape. The compiler fills in the default values in these signatures at each call site.
 */
namespace RTFENGINECOMLib
{
	using System;
	using System.Runtime.InteropServices;

	/// <summary>
	/// The coclass interface: callers declare their variables with it and create the engine with
	/// <c>new GrRtfDocumentEngine()</c>, which the CoClass attribute turns into the managed engine
	/// of stubs/RTFEngine (there is no COM server here). It holds the members of
	/// IGrRtfDocumentEngine that the programs call, with the same signatures.
	/// </summary>
	[ComImport]
	[Guid("9BE86037-4619-4B46-8BD5-B359DD95CF74")]
	[CoClass(typeof(RTFEngine.RtfDocumentEngine))]
	public interface GrRtfDocumentEngine
	{
		/// <summary>
		/// UpdateFields defaults to false when omitted. Like every default in this interface, it is
		/// copied into the caller at compile time, so changing it here takes effect only after
		/// callers are rebuilt.
		/// </summary>
		object CloseDocument([In] bool UpdateFields = false);
		object SetFont([In, MarshalAs(UnmanagedType.BStr)] string FontName);
		string GetFont();
		object SetFontSize([In] short FontSize);
		/// <summary>
		/// The colour travels as a uint tagged with the OLE_COLOR alias. GetFontColor returns the
		/// same type, so a value read there can be passed straight back here.
		/// </summary>
		object SetFontColor([In, ComAliasName("stdole.OLE_COLOR")] uint Color);
		uint GetFontColor();
		object SetBold([In] bool Bold);
		object SetUnderline([In] bool Underline);
		object SetItalic([In] bool Italic);
		bool GetBold();
		bool GetUnderline();
		bool GetItalic();
		object SetParagraphAlignment([In] GrRtfEngineAlignTypeConstants Justify);
		/// <summary>
		/// All three indents default to -1.0, so a caller can name only the ones it sets. For
		/// example, SetParagraphIndentation(FirstLineIndent: 0.5) passes -1.0 for LeftIndent and
		/// RightIndent.
		/// </summary>
		object SetParagraphIndentation([In] double LeftIndent = -1.0, [In] double RightIndent = -1.0, [In] double FirstLineIndent = -1.0);
		/// <summary>
		/// The three indents come back through ref parameters marked Optional. Because the
		/// interface is ComImport, C# lets a caller omit them or drop the ref keyword. For an
		/// omitted one, it passes a temporary set to 0.0 and discards whatever is written to it.
		/// </summary>
		object GetParagraphIndentation([In, Out, Optional, DefaultParameterValue(0.0)] ref double LeftIndent, [In, Out, Optional, DefaultParameterValue(0.0)] ref double RightIndent, [In, Out, Optional, DefaultParameterValue(0.0)] ref double FirstLineIndent);
		/// <summary>
		/// Only Title is required. The other six strings take the default "0" when omitted.
		/// </summary>
		object SetDocumentInfo([In, MarshalAs(UnmanagedType.BStr)] string Title, [In, MarshalAs(UnmanagedType.BStr)] string Subject = "0", [In, MarshalAs(UnmanagedType.BStr)] string Author = "0", [In, MarshalAs(UnmanagedType.BStr)] string Company = "0", [In, MarshalAs(UnmanagedType.BStr)] string Category = "0", [In, MarshalAs(UnmanagedType.BStr)] string Keywords = "0", [In, MarshalAs(UnmanagedType.BStr)] string Comments = "0");
		/// <summary>
		/// ImageSizeType is marked Optional with no default value, so omitting it passes
		/// default(GrRtfEngineImageSizeConstants), which is the enum's zero value.
		/// </summary>
		object WriteImageC([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] GrRtfEngineImageFormatConstants ImageFormat, [In, Optional] GrRtfEngineImageSizeConstants ImageSizeType, [In] double SizeX = -1.0, [In] double SizeY = -1.0, [In] double RotateAngleDegrees = 0.0, [In] bool KeepProportions = true, [In] short ScaleX = 100, [In] short ScaleY = 100);
		object WriteText([In, MarshalAs(UnmanagedType.BStr)] string Text, [In, MarshalAs(UnmanagedType.BStr)] string Style = "0", [In] bool ReplaceFieldCodes = false);
		/// <summary>
		/// Unlike in WriteText, Text is Optional here, so WriteParagraph() with no arguments
		/// compiles and passes null for it.
		/// </summary>
		object WriteParagraph([In, Optional, MarshalAs(UnmanagedType.BStr)] string Text, [In, MarshalAs(UnmanagedType.BStr)] string Style = "0", [In] bool ReplaceFieldCodes = false);
		object WritePageJump();
		object SetSpecialHeader([In] GrRtfEnginePredefinedHeaderConstants Header, [In] GrRtfEngineHeaderLocationConstants HeaderLocation, [In, MarshalAs(UnmanagedType.BStr)] string LeftAlignedStr, [In, MarshalAs(UnmanagedType.BStr)] string CenterAlignedStr = "0", [In, MarshalAs(UnmanagedType.BStr)] string RightAlignedStr = "0");
		object SetSpecialFooter([In] GrRtfEnginePredefinedFooterConstants Footer, [In] GrRtfEngineFooterLocationConstants FooterLocation, [In, MarshalAs(UnmanagedType.BStr)] string LeftAlignedStr, [In, MarshalAs(UnmanagedType.BStr)] string CenterAlignedStr = "0", [In, MarshalAs(UnmanagedType.BStr)] string RightAlignedStr = "0");
		object SetSpecialHeader_BorderType([In] GrRtfEngineHeaderLocationConstants HeaderLocation, [In, MarshalAs(UnmanagedType.BStr)] string LeftAlignedStr, [In, MarshalAs(UnmanagedType.BStr)] string CenterAlignedStr, [In, MarshalAs(UnmanagedType.BStr)] string RightAlignedStr);
		object SetSpecialFooter_BorderType([In] GrRtfEngineFooterLocationConstants FooterLocation, [In, MarshalAs(UnmanagedType.BStr)] string LeftAlignedStr, [In, MarshalAs(UnmanagedType.BStr)] string CenterAlignedStr, [In, MarshalAs(UnmanagedType.BStr)] string RightAlignedStr);
		/// <summary>
		/// BorderInfo is passed by ref, so the engine can write back into the caller's struct. All
		/// 22 arguments are required and go in this fixed order.
		/// </summary>
		object SetDocumentFormatDD([In] GrRtfEnginePaperSizeConstants PaperSize, [In] double PaperWidth, [In] double PaperHeight, [In] double LeftMargin, [In] double RightMargin, [In] double TopMargin, [In] double BottomMargin, [In] double HeaderMargin, [In] double FooterMargin, [In] short StartPageNumber, [In] bool FacingPages, [In] bool Landscape, [In] double DefaultTabSpacing, [In] int Language, [In] bool EnableWidowOrphanControl, [In] GrRtfEngineNotePositionConstants FootnotesPosition, [In] GrRtfEngineNotePositionConstants EndnotePositions, [In] double HyphenationHotZone, [In] bool AlignPageAndParagraphBorders, [In] bool PageBorderSurroundHeader, [In] bool PageBorderSurroundFooter, [In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineBorderInfo")] ref GrRTFEngineBorderInfo BorderInfo);
		/// <summary>
		/// Widths is an untyped System.Array passed by ref, so the compiler checks neither its
		/// element type nor its length against ColumnsCount.
		/// </summary>
		object StartTable([In] short ColumnsCount, [In] GrRtfEngineWidthConstants WidthType, [In, Out] ref Array Widths, [In] bool NumericData = true);
		object EndTable();
		object SetSpecialFooter_FileInfo([In] GrRtfEngineFooterLocationConstants FooterLocation, [In] bool ExcludeData = false);
		object SetSpecialHeader_ProductTypeTable([In] GrRtfEngineHeaderLocationConstants HeaderLocation, [In, MarshalAs(UnmanagedType.BStr)] string LeftDocumentTitle, [In, MarshalAs(UnmanagedType.BStr)] string CenterDocumentTitle, [In, MarshalAs(UnmanagedType.BStr)] string RightDocumentTitle, [In, MarshalAs(UnmanagedType.BStr)] string UserBMP = "0");
		object OpenDocumentS([In, MarshalAs(UnmanagedType.BStr)] string PathFile, [In] bool CreateDefaultRTFHeader = true);
		void PrintDocument([In, MarshalAs(UnmanagedType.BStr)] string DocPathName);
		double GetMaximalAvailableWidth();
		void WriteTextS([In, MarshalAs(UnmanagedType.BStr)] string Text, [In, MarshalAs(UnmanagedType.BStr)] string Style = "0", [In] bool ReplaceFieldCodes = false);
		/// <summary>
		/// All six table-line arrays go by ref as untyped Arrays. Only TextureInfo carries a
		/// SafeArray record description, which names tagGrRTFEngineTextureInfo as its element type.
		/// </summary>
		void WriteTableLineS([In, Out] ref Array Cells, [In, Out] ref Array BorderStyles, [In, Out] ref Array Borders, [In, Out] ref Array AlignStyle, [In, Out] ref Array FontAttributes, [In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(tagGrRTFEngineTextureInfo))] ref Array TextureInfo);
		void WriteTableTitleS([In] short TitleColumnsCount, [In, Out] ref Array Titles, [In, MarshalAs(UnmanagedType.BStr)] string Style, [In, Out] ref Array StartColumn, [In, Out] ref Array EndColumn, [In] bool RepeatOnNewPage = true);
	}

	/// <summary>The event side of the engine's source interface.</summary>
	[ComVisible(false)]
	public interface IGrRtfDocumentEngineEvent_Event
	{
		/// <summary>
		/// Marked ComVisible(false), so it is not exported to COM. Managed code subscribes to
		/// RTFEngineError through it.
		/// </summary>
		event IGrRtfDocumentEngineEvent_RTFEngineErrorEventHandler RTFEngineError;
	}

	/// <summary>One cell of a table column (GrRTFEngineTableColumnInfo.Cell).</summary>
	[StructLayout(LayoutKind.Sequential, Pack = 8)]
	public struct GrRTFEngineTableCellInfo
	{
		/// <summary>
		/// The fields are laid out in declaration order with 8-byte packing, so reordering them
		/// changes the record layout. Text is described to COM as a BSTR.
		/// </summary>
		[MarshalAs(UnmanagedType.BStr)]
		public string Text;
		public GrRtfEngineBorderStyleConstants BorderStyle;
		public GrRtfEngineBorderTypeConstants Borders;
		public GrRtfEngineAlignTypeConstants AlignStyle;
		public GrRtfEngineFontAttributesConstants FontAttributes;
		/// <summary>
		/// The texture record is embedded by value inside each cell, not held as a reference.
		/// </summary>
		public tagGrRTFEngineTextureInfo TextureInfo;
	}
}

/// <summary>
/// The type library's name as the VB code uses it to qualify constants (gr.GrRtfEnginePaperSizeA4),
/// and the constants it uses with no qualifier. A module in the global namespace, so both forms
/// resolve without an Imports line.
/// </summary>
[Microsoft.VisualBasic.CompilerServices.StandardModule]
public static class gr
{
	/// <summary>
	/// These are compile-time constants, so their values are copied into calling assemblies, and a
	/// change here needs those callers rebuilt.
	/// </summary>
	public const RTFENGINECOMLib.GrRtfEnginePaperSizeConstants GrRtfEnginePaperSizeA4 = RTFENGINECOMLib.GrRtfEnginePaperSizeConstants.grepscPaperSize_A4;
	public const RTFENGINECOMLib.GrRtfEnginePaperSizeConstants GrRtfEnginePaperSizeA3 = RTFENGINECOMLib.GrRtfEnginePaperSizeConstants.grepscPaperSize_A3;
	public const RTFENGINECOMLib.GrRtfEngineAlignTypeConstants grRtfEngineAlefCenter = RTFENGINECOMLib.GrRtfEngineAlignTypeConstants.greatcAlignType_Center;
}
