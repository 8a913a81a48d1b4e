/*
 * Wraps a native COM RTF document engine so .NET code can drive it: constructing
 * GrRtfDocumentEngineClass has COM create the coclass identified by the class GUID, and each
 * extern member forwards to the native object through the interfaces the class implements. The
 * wrapper has no managed fields, so any state the engine keeps between calls lives on the native
 * side, such as the values the Get methods read back after the matching Set methods. Arguments
 * cross as BSTR strings, OLE_COLOR integers, small integers, doubles, by-reference structs and
 * arrays. Most methods return a VARIANT surfaced as object, while the getters return plain values.
 * A failing HRESULT from any call is raised by the interop layer as an exception, and the engine
 * can also raise the RTFEngineError event declared through its source interface.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
namespace RTFENGINECOMLib {
	/// <summary>
	/// Runtime-callable wrapper for the engine coclass; FCanCreate lets callers use new, which
	/// makes the runtime create the object by this CLSID. ComSourceInterfaces names
	/// IGrRtfDocumentEngineEvent as the outgoing interface behind the RTFEngineError event. Every
	/// member is virtual extern with InternalCall, so no managed body runs and the call goes
	/// straight to the COM object; DispId values give late-bound IDispatch callers the same entry
	/// points. The first method, OpenDocument, takes the path, access mode, language and header
	/// flag plus four counted arrays, two of them SAFEARRAYs of style and list records, all passed
	/// by reference so the server can write into them.
	/// </summary>
	[ComImport()]
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("0557AB5D-2D57-4AD5-8E1B-42C04B3711E3")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ComSourceInterfaces(typeof(IGrRtfDocumentEngineEvent))]
	public class GrRtfDocumentEngineClass : IGrRtfDocumentEngine, GrRtfDocumentEngine, IGrRtfDocumentEngineEvent_Event
	{		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object OpenDocument([MarshalAs(UnmanagedType.BStr)][In] string PathFile, [In] GrRtfEngineAccessModeConstants Mode, [In] int Language, [In] bool CreateDefaultRTFHeader, [In] short AdditionalFontCount, [Out][In] ref Array LogFont, [In] short AdditionalColorCount, [Out][In] ref Array Color, [In] short AdditionalStylesCount, [MarshalAs(UnmanagedType.SafeArray, SafeArraySubType = VarEnum.VT_RECORD, SafeArrayUserDefinedSubType = typeof(GrRTFEngineStyleSheet))][Out][In] ref Array Style, [In] short AdditionalListsCount, [MarshalAs(UnmanagedType.SafeArray, SafeArraySubType = VarEnum.VT_RECORD, SafeArrayUserDefinedSubType = typeof(GrRTFEngineListProperties))][Out][In] ref Array Lists);

		/// <summary>
		/// Closes the open document; UpdateFields defaults to false when omitted. The result is a
		/// VARIANT boxed as object, so callers must inspect its runtime type rather than assume
		/// one.
		/// </summary>
		[DispId(2)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object CloseDocument([In][Optional][DefaultParameterValue(false)] bool UpdateFields);

		/// <summary>
		/// Takes no arguments; this wrapper keeps no state of its own, so nothing here checks that
		/// a StartDestination call preceded it.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(3)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object EndDestination();

		/// <summary>
		/// Both parameters are optional: Text defaults to the one-character string "0", not an
		/// empty string, and EndDestination to false, so omitting Text still sends a non-empty
		/// BSTR.
		/// </summary>
		[DispId(4)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object StartDestination([MarshalAs(UnmanagedType.BStr)][In][Optional][DefaultParameterValue("0")] string Text, [In][Optional][DefaultParameterValue(false)] bool EndDestination);

		/// <summary>
		/// FontName crosses as a BSTR; a null string reaches the server as a null BSTR under
		/// standard marshaling.
		/// </summary>
		[DispId(5)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object SetFont([MarshalAs(UnmanagedType.BStr)][In] string FontName);

		/// <summary>
		/// Returns a 16-bit index, so values are limited to the range -32768 to 32767.
		/// </summary>
		[DispId(6)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern short GetFontIndex();

		/// <summary>
		/// The BSTR returned by the engine is converted to a managed string and freed by the
		/// interop layer, so callers own only the managed copy.
		/// </summary>
		[DispId(7)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern string GetFont();

		/// <summary>
		/// FontSize is a 16-bit signed value; sizes beyond 32767 cannot be expressed through this
		/// signature.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(8)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetFontSize([In] short FontSize);

		/// <summary>
		/// Returns the font size as a short, the same width SetFontSize accepts.
		/// </summary>
		[DispId(9)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern short GetFontSize();

		/// <summary>
		/// Color is an OLE_COLOR carried as uint; a plain RGB value packs red in the low byte, for
		/// example pure red is 0x000000FF and pure blue 0x00FF0000.
		/// </summary>
		[DispId(10)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetFontColor([In][ComAliasName("stdole.OLE_COLOR")] uint Color);

		/// <summary>
		/// Returns the colour in the same uint OLE_COLOR layout SetFontColor takes, so the value
		/// can be passed back unchanged.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(11)]
		[return: ComAliasName("stdole.OLE_COLOR")]
		public virtual extern uint GetFontColor();

		/// <summary>
		/// Takes the attribute enum as a whole; compare SetFontProperty, which takes one attribute
		/// plus an explicit bool.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(12)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetFontProperties([In] GrRtfEngineFontAttributesConstants FontAttributes);

		/// <summary>
		/// Sets a single attribute to the given Value; both arguments are required here, unlike the
		/// optional ones on many other setters.
		/// </summary>
		[DispId(13)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetFontProperty([In] GrRtfEngineFontAttributesConstants FontAttribute, [In] bool Value);

		/// <summary>
		/// Takes the same enum type as SetFontProperties but without a Value, so the resulting
		/// state depends on the engine's current setting.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(14)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object ToggleFontProperties([In] GrRtfEngineFontAttributesConstants FontAttribute);

		/// <summary>
		/// Single-attribute counterpart of ToggleFontProperties with an identical signature; the
		/// two differ only in DispId.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(15)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object ToggleFontProperty([In] GrRtfEngineFontAttributesConstants FontAttribute);

		/// <summary>
		/// Mirrors SetFontProperties in shape, taking only the attribute enum and no value.
		/// </summary>
		[DispId(16)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object ResetFontProperties([In] GrRtfEngineFontAttributesConstants FontAttributes);

		/// <summary>
		/// Single-attribute form of ResetFontProperties; the argument is required.
		/// </summary>
		[DispId(17)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object ResetFontProperty([In] GrRtfEngineFontAttributesConstants FontAttribute);

		/// <summary>
		/// Returns a plain int rather than GrRtfEngineFontAttributesConstants, so callers comparing
		/// against the enum must cast.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(18)]
		public virtual extern int GetFontProperties();

		/// <summary>
		/// Returns a bool for one attribute, the read-side partner of SetFontProperty.
		/// </summary>
		[DispId(19)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool GetFontProperty([In] GrRtfEngineFontAttributesConstants FontAttribute);

		/// <summary>
		/// Each of the SetBold, SetUnderline and SetItalic setters takes one required bool and
		/// returns an object result.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(20)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetBold([In] bool Bold);

		/// <summary>
		/// Same shape as SetBold; the flag is passed by value as a COM boolean.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(21)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetUnderline([In] bool Underline);

		/// <summary>
		/// Same shape as SetBold and SetUnderline.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(22)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetItalic([In] bool Italic);

		/// <summary>
		/// Bool getter with no arguments, read back from the engine on every call because the
		/// wrapper caches nothing.
		/// </summary>
		[DispId(23)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool GetBold();

		/// <summary>
		/// Bool getter with no arguments.
		/// </summary>
		[DispId(24)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool GetUnderline();

		/// <summary>
		/// Bool getter with no arguments.
		/// </summary>
		[DispId(25)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool GetItalic();

		/// <summary>
		/// Takes no arguments; whatever the engine treats as its default font state is restored on
		/// the native side.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(26)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object ResetAllFontPropertiesToDefault();

		/// <summary>
		/// Every parameter is optional: FontName defaults to the string "0", FontAttributes to -1,
		/// FontSize to -1 and Color to uint.MaxValue. That colour, 0xFFFFFFFF, has its high byte
		/// set to 0xFF, so it is neither a plain RGB OLE_COLOR nor the 0x80 system-colour form.
		/// FontAttributes is a raw int here rather than the attribute enum.
		/// </summary>
		[DispId(27)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object SetFontFormatD([MarshalAs(UnmanagedType.BStr)][In][Optional][DefaultParameterValue("0")] string FontName, [In][Optional][DefaultParameterValue(-1)] int FontAttributes, [In][Optional][DefaultParameterValue((short)-1)] short FontSize, [In][ComAliasName("stdole.OLE_COLOR")][Optional][DefaultParameterValue(uint.MaxValue)] uint Color);

		/// <summary>
		/// Struct form of the font setter; the properties struct is passed by reference in both
		/// directions, so changes the server makes are copied back into the caller's variable.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(28)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetFontFormatS([ComAliasName("RTFENGINECOMLib.GrRTFEngineCharacterProperties")][Out][In] ref GrRTFEngineCharacterProperties CharacterProperties);

		/// <summary>
		/// Fills the caller's GrRTFEngineCharacterProperties through the ref parameter; the caller
		/// must supply an initialized struct because it is also marshaled inward.
		/// </summary>
		[DispId(29)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object GetFontFormat([ComAliasName("RTFENGINECOMLib.GrRTFEngineCharacterProperties")][Out][In] ref GrRTFEngineCharacterProperties CharacterProperties);

		/// <summary>
		/// Takes the alignment enum by value and returns an object result.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(30)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetParagraphAlignment([In] GrRtfEngineAlignTypeConstants Justify);

		/// <summary>
		/// Returns the alignment directly as the enum type, with no VARIANT wrapping.
		/// </summary>
		[DispId(31)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern GrRtfEngineAlignTypeConstants GetParagraphAlignment();

		/// <summary>
		/// All three indents are optional doubles defaulting to -1, so a call that passes only
		/// LeftIndent sends -1 for RightIndent and FirstLineIndent.
		/// </summary>
		[DispId(32)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object SetParagraphIndentation([In][Optional][DefaultParameterValue(-1d)] double LeftIndent, [In][Optional][DefaultParameterValue(-1d)] double RightIndent, [In][Optional][DefaultParameterValue(-1d)] double FirstLineIndent);

		/// <summary>
		/// Results come back through the three ref doubles; each is optional with a default of 0,
		/// and the initial values are also sent inward because the parameters are In/Out.
		/// </summary>
		[DispId(33)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object GetParagraphIndentation([In][Out][Optional][DefaultParameterValue(0d)] ref double LeftIndent, [In][Out][Optional][DefaultParameterValue(0d)] ref double RightIndent, [In][Out][Optional][DefaultParameterValue(0d)] ref double FirstLineIndent);

		/// <summary>
		/// Four optional arguments: Texture defaults to the None texture, Back and Front to
		/// uint.MaxValue (0xFFFFFFFF), and ShadingPercent to 0. ShadingPercent is a short, so
		/// values above 32767 cannot be passed.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(34)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetParagraphShadingD([In][Optional][DefaultParameterValue(GrRtfEngineTextureTypeConstants.gretxtcTextureType_None)] GrRtfEngineTextureTypeConstants Texture, [In][ComAliasName("stdole.OLE_COLOR")][Optional][DefaultParameterValue(uint.MaxValue)] uint Back, [In][ComAliasName("stdole.OLE_COLOR")][Optional][DefaultParameterValue(uint.MaxValue)] uint Front, [In][Optional][DefaultParameterValue((short)0)] short ShadingPercent);

		/// <summary>
		/// Struct form of paragraph shading; tagGrRTFEngineTextureInfo is passed by reference in
		/// both directions.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(35)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetParagraphShadingS([In][Out] ref tagGrRTFEngineTextureInfo TextureInfo);

		/// <summary>
		/// Returns only the texture enum; GetParagraphShading is the call that returns the full
		/// texture struct.
		/// </summary>
		[DispId(36)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern GrRtfEngineTextureTypeConstants GetParagraphTexture();

		/// <summary>
		/// Fills the caller's texture struct by reference.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(37)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object GetParagraphShading([In][Out] ref tagGrRTFEngineTextureInfo TextureInfo);

		/// <summary>
		/// All three spacing values are optional shorts defaulting to -1.
		/// </summary>
		[DispId(38)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetParagraphSpacing([In][Optional][DefaultParameterValue((short)-1)] short SpacesBefore, [In][Optional][DefaultParameterValue((short)-1)] short SpacesAfter, [In][Optional][DefaultParameterValue((short)-1)] short SpacesBetweenLines);

		/// <summary>
		/// Returns the three spacing values through ref shorts, each optional with a default of 0
		/// that is also sent inward.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(39)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object GetParagraphSpacing([In][Out][Optional][DefaultParameterValue((short)0)] ref short SpacesBefore, [In][Out][Optional][DefaultParameterValue((short)0)] ref short SpacesAfter, [In][Out][Optional][DefaultParameterValue((short)0)] ref short SpacesBetweenLines);

		/// <summary>
		/// TabCount is a short and the three tab arrays are passed by reference; keeping the arrays
		/// at least TabCount long is up to the caller, since this wrapper does no checking.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(40)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetParagraphTabs([In] short TabCount, [Out][In] ref Array TabPos, [Out][In] ref Array TabType, [Out][In] ref Array TabLeader);

		/// <summary>
		/// Adds or sets tab data from a single GrRTFEngineTabInfo struct passed by reference in
		/// both directions.
		/// </summary>
		[DispId(41)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetParagraphTabStruct([ComAliasName("RTFENGINECOMLib.GrRTFEngineTabInfo")][Out][In] ref GrRTFEngineTabInfo TabInfo);

		/// <summary>
		/// TabPos is marked optional with no default value, so a C# caller that omits it sends 0.0;
		/// TabType defaults to the left tab type and TabLeader to no leader.
		/// </summary>
		[DispId(42)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetParagraphTabD([In][Optional] double TabPos, [In][Optional][DefaultParameterValue(GrRtfEngineTabTypeConstants.grettcTabType_Left)] GrRtfEngineTabTypeConstants TabType, [In][Optional][DefaultParameterValue(GrRtfEngineTabLeaderConstants.gretlcTabLeader_None)] GrRtfEngineTabLeaderConstants TabLeader);

		/// <summary>
		/// Reads one tab by a 16-bit Index into the caller's struct; the valid indexes relate to
		/// GetParagraphTabsCount, which uses the same short width.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(43)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object GetParagraphTab([In] short Index, [In][Out][ComAliasName("RTFENGINECOMLib.GrRTFEngineTabInfo")] ref GrRTFEngineTabInfo TabInfo);

		/// <summary>
		/// Its DispId of 431 lies outside the surrounding sequence; late-bound callers must use
		/// that number.
		/// </summary>
		[DispId(431)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern short GetParagraphTabsCount();

		/// <summary>
		/// Takes no arguments and returns an object result.
		/// </summary>
		[DispId(44)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object ResetParagraphTabs();

		/// <summary>
		/// Every argument is optional: Type defaults to all borders, Style to single, Width to the
		/// 0.50 pt constant and Color to uint.MaxValue.
		/// </summary>
		[DispId(45)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object SetParagraphBordersD([In][Optional][DefaultParameterValue(GrRtfEngineBorderTypeConstants.grebtcBorderType_All)] GrRtfEngineBorderTypeConstants Type, [In][Optional][DefaultParameterValue(GrRtfEngineBorderStyleConstants.grebscBorderStyle_Single)] GrRtfEngineBorderStyleConstants Style, [In][DefaultParameterValue(GrRtfEngineBorderWidthConstants.grebwcBorderWidth_050PT)][Optional] GrRtfEngineBorderWidthConstants Width, [In][ComAliasName("stdole.OLE_COLOR")][Optional][DefaultParameterValue(uint.MaxValue)] uint Color);

		/// <summary>
		/// Struct form of SetParagraphBordersD; GrRTFEngineBorderInfo travels by reference in both
		/// directions.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(46)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetParagraphBordersS([In][Out][ComAliasName("RTFENGINECOMLib.GrRTFEngineBorderInfo")] ref GrRTFEngineBorderInfo BorderInfo);

		/// <summary>
		/// Sets one border; BorderType is required while style, width and colour share the defaults
		/// of SetParagraphBordersD.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(47)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetParagraphBorder([In] GrRtfEngineBorderTypeConstants BorderType, [In][Optional][DefaultParameterValue(GrRtfEngineBorderStyleConstants.grebscBorderStyle_Single)] GrRtfEngineBorderStyleConstants BorderStyle, [In][DefaultParameterValue(GrRtfEngineBorderWidthConstants.grebwcBorderWidth_050PT)][Optional] GrRtfEngineBorderWidthConstants BorderWidth, [In][ComAliasName("stdole.OLE_COLOR")][Optional][DefaultParameterValue(uint.MaxValue)] uint Color);

		/// <summary>
		/// Reads a border by 16-bit Index into the caller's struct; GetParagraphBorderT does the
		/// same keyed by border type.
		/// </summary>
		[DispId(48)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object GetParagraphBorderI([In] short Index, [In][Out][ComAliasName("RTFENGINECOMLib.GrRTFEngineBorderInfo")] ref GrRTFEngineBorderInfo BorderInfo);

		/// <summary>
		/// Same output struct as GetParagraphBorderI, selected by the border-type enum instead of
		/// an index.
		/// </summary>
		[DispId(49)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object GetParagraphBorderT([In] GrRtfEngineBorderTypeConstants Type, [In][Out][ComAliasName("RTFENGINECOMLib.GrRTFEngineBorderInfo")] ref GrRTFEngineBorderInfo BorderInfo);

		/// <summary>
		/// Both flags are optional with differing defaults: KeepLinesTogether is true and
		/// KeepWithNextParagraph is false when omitted.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(50)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetParagraphLinesNoBreak([In][Optional][DefaultParameterValue(true)] bool KeepLinesTogether, [In][Optional][DefaultParameterValue(false)] bool KeepWithNextParagraph);

		/// <summary>
		/// Returns the first of the two flags set by SetParagraphLinesNoBreak.
		/// </summary>
		[DispId(51)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool GetParagraphKeepLinesTogetherSpecs();

		/// <summary>
		/// Returns the second flag set by SetParagraphLinesNoBreak.
		/// </summary>
		[DispId(52)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool GetParagraphKeepWithNextSpecs();

		/// <summary>
		/// Takes no arguments, so there is no way through this call to pass false; its state is
		/// read back with GetParagraphWidowOrphanControl.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(53)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetParagraphWidowOrphanControl();

		/// <summary>
		/// Bool read-back for the paragraph widow/orphan setting.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(54)]
		public virtual extern bool GetParagraphWidowOrphanControl();

		/// <summary>
		/// Language is a 32-bit int; its meaning is interpreted only by the engine.
		/// </summary>
		[DispId(55)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetParagraphLanguage([In] int Language);

		/// <summary>
		/// Returns the paragraph language as the same int type SetParagraphLanguage takes.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(56)]
		public virtual extern int GetParagraphLanguage();

		/// <summary>
		/// Whole-paragraph setter using GrRTFEngineParagraphProperties by reference in both
		/// directions.
		/// </summary>
		[DispId(57)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetParagraphFormat([ComAliasName("RTFENGINECOMLib.GrRTFEngineParagraphProperties")][Out][In] ref GrRTFEngineParagraphProperties ParagraphProperties);

		/// <summary>
		/// Fills the caller's paragraph properties struct; the struct is also marshaled inward, so
		/// it must be initialized.
		/// </summary>
		[DispId(58)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object GetParagraphFormat([ComAliasName("RTFENGINECOMLib.GrRTFEngineParagraphProperties")][Out][In] ref GrRTFEngineParagraphProperties ParagraphProperties);

		/// <summary>
		/// Parameterless paragraph counterpart of ResetAllFontPropertiesToDefault.
		/// </summary>
		[DispId(59)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object ResetAllParagraphPropertiesToDefault();

		/// <summary>
		/// HeaderLocation is optional and defaults to the all-pages location constant.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(60)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object StartHeader([In][Optional][DefaultParameterValue(GrRtfEngineHeaderLocationConstants.grehlcHeader_AllPages)] GrRtfEngineHeaderLocationConstants HeaderLocation);

		/// <summary>
		/// Takes no arguments; the wrapper does not track whether StartHeader was called first.
		/// </summary>
		[DispId(61)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object EndHeader();

		/// <summary>
		/// FooterLocation is optional and defaults to the all-pages footer constant.
		/// </summary>
		[DispId(62)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object StartFooter([In][Optional][DefaultParameterValue(GrRtfEngineFooterLocationConstants.greflcFooter_AllPages)] GrRtfEngineFooterLocationConstants FooterLocation);

		/// <summary>
		/// Parameterless counterpart of StartFooter.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(63)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object EndFooter();

		/// <summary>
		/// Both parameters are optional without default values, so a C# caller omitting them sends
		/// the enum's zero value and a null string.
		/// </summary>
		[DispId(64)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object SetHeader([In][Optional] GrRtfEngineHeaderLocationConstants HeaderLocation, [MarshalAs(UnmanagedType.BStr)][In][Optional] string Buffer);

		/// <summary>
		/// Same optional-without-default pattern as SetHeader: an omitted location is the zero enum
		/// value and an omitted Buffer is null.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetFooter([In][Optional] GrRtfEngineFooterLocationConstants FooterLocation, [MarshalAs(UnmanagedType.BStr)][In][Optional] string Buffer);

		/// <summary>
		/// Spacing is an optional double defaulting to 1.25.
		/// </summary>
		[DispId(66)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetDefaultTabs([In][Optional][DefaultParameterValue(1.25)] double Spacing);

		/// <summary>
		/// Only Title is required; Subject, Author, Company, Category, Keywords and Comments each
		/// default to the string "0" when omitted.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(68)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetDocumentInfo([MarshalAs(UnmanagedType.BStr)][In] string Title, [In][Optional][DefaultParameterValue("0")][MarshalAs(UnmanagedType.BStr)] string Subject, [Optional][DefaultParameterValue("0")][MarshalAs(UnmanagedType.BStr)][In] string Author, [Optional][In][DefaultParameterValue("0")][MarshalAs(UnmanagedType.BStr)] string Company, [MarshalAs(UnmanagedType.BStr)][In][Optional][DefaultParameterValue("0")] string Category, [Optional][In][DefaultParameterValue("0")][MarshalAs(UnmanagedType.BStr)] string Keywords, [MarshalAs(UnmanagedType.BStr)][Optional][In][DefaultParameterValue("0")] string Comments);

		/// <summary>
		/// AddAllDefaultFonts is optional with no default value, so omitting it sends false;
		/// compare StartDocumentColorTable, whose flag defaults to true.
		/// </summary>
		[DispId(69)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object StartDocumentFontTable([In][Optional] bool AddAllDefaultFonts);

		/// <summary>
		/// LogFont is an object marshaled as a VARIANT by reference, so the caller can pass any
		/// boxed value and the server may replace it with another.
		/// </summary>
		[DispId(70)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object WriteFontToFontTableS([In][Out][MarshalAs(UnmanagedType.Struct)] ref object LogFont);

		/// <summary>
		/// Describes a font by two bytes and a face name; StdPanoseFontSpecification defaults to
		/// the string "0".
		/// </summary>
		[DispId(71)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteFontToFontTableD([In] byte PitchAndFamily, [In] byte CharSet, [In][MarshalAs(UnmanagedType.BStr)] string FontFaceName, [Optional][DefaultParameterValue("0")][In][MarshalAs(UnmanagedType.BStr)] string StdPanoseFontSpecification);

		/// <summary>
		/// Parameterless; the wrapper does not verify that StartDocumentFontTable came first.
		/// </summary>
		[DispId(72)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object EndDocumentFontTable();

		/// <summary>
		/// AddAllDefaultColors defaults to true, unlike the font-table flag, which defaults to
		/// false.
		/// </summary>
		[DispId(73)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object StartDocumentColorTable([In][Optional][DefaultParameterValue(true)] bool AddAllDefaultColors);

		/// <summary>
		/// Adds one OLE_COLOR value in the same uint layout as SetFontColor, for example 0x0000FF00
		/// for pure green.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(74)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteColorToColorTable([In][ComAliasName("stdole.OLE_COLOR")] uint Color);

		/// <summary>
		/// Parameterless closing call for the colour table sequence.
		/// </summary>
		[DispId(75)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object EndDocumentColorTable();

		/// <summary>
		/// Five optional arguments: AddAllDefaultStyles true, NumberedHeadingStyles false, TOCStyle
		/// the from-template constant, TOCRightAlignPageNumber true and TOCTabLeaderType dots.
		/// </summary>
		[DispId(76)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object StartDocumentStylesTable([In][Optional][DefaultParameterValue(true)] bool AddAllDefaultStyles, [In][Optional][DefaultParameterValue(false)] bool NumberedHeadingStyles, [In][DefaultParameterValue(GrRtfEngineTableOfContentsConstants.gretoccTOC_FromTemplate)][Optional] GrRtfEngineTableOfContentsConstants TOCStyle, [In][DefaultParameterValue(true)][Optional] bool TOCRightAlignPageNumber, [In][DefaultParameterValue(GrRtfEngineTabLeaderConstants.gretlcTabLeader_Dots)][Optional] GrRtfEngineTabLeaderConstants TOCTabLeaderType);

		/// <summary>
		/// The style struct is marked In only, so changes the server makes to it are not copied
		/// back into the caller's variable, unlike most other struct parameters in this class.
		/// </summary>
		[DispId(77)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object WriteStyleToStylesTableS([In][ComAliasName("RTFENGINECOMLib.GrRTFEngineStyleSheet")] ref GrRTFEngineStyleSheet Style);

		/// <summary>
		/// Both property structs are passed by reference in both directions; BaseStyleName and
		/// NextStyleName default to "0", while AutoUpdateStyle and HiddenStyle default to false.
		/// </summary>
		[DispId(136)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteStyleToStylesTableD([MarshalAs(UnmanagedType.BStr)][In] string StyleName, [In] bool CharacterStyle, [ComAliasName("RTFENGINECOMLib.GrRTFEngineCharacterProperties")][In][Out] ref GrRTFEngineCharacterProperties CharacterProperties, [In][ComAliasName("RTFENGINECOMLib.GrRTFEngineParagraphProperties")][Out] ref GrRTFEngineParagraphProperties ParagraphProperties, [MarshalAs(UnmanagedType.BStr)][In][Optional][DefaultParameterValue("0")] string BaseStyleName, [Optional][DefaultParameterValue("0")][In][MarshalAs(UnmanagedType.BStr)] string NextStyleName, [In][Optional][DefaultParameterValue(false)] bool AutoUpdateStyle, [In][DefaultParameterValue(false)][Optional] bool HiddenStyle);

		/// <summary>
		/// TOCStyle is required; the other three default to right-aligned page numbers, a dots
		/// leader and unnumbered heading styles, matching the TOC defaults of
		/// StartDocumentStylesTable.
		/// </summary>
		[DispId(78)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteStylesForTOC([In] GrRtfEngineTableOfContentsConstants TOCStyle, [In][Optional][DefaultParameterValue(true)] bool RightAlignPageNumber, [In][Optional][DefaultParameterValue(GrRtfEngineTabLeaderConstants.gretlcTabLeader_Dots)] GrRtfEngineTabLeaderConstants TabLeader, [In][Optional][DefaultParameterValue(false)] bool NumberedHeadingStyles);

		/// <summary>
		/// Parameterless closing call for the styles table.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(79)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object EndDocumentStylesTable();

		/// <summary>
		/// Takes the same four counted groups as OpenDocument, with its header flag left out: two
		/// arrays of plain Array type, then SAFEARRAYs of style records and list records, each
		/// passed by reference.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(80)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object CreateDefaultRTFHeader([In] short AdditionalFontCount, [Out][In] ref Array LogFont, [In] short AdditionalColorCount, [In][Out] ref Array Color, [In] short AdditionalStylesCount, [Out][In][MarshalAs(UnmanagedType.SafeArray, SafeArraySubType = VarEnum.VT_RECORD, SafeArrayUserDefinedSubType = typeof(GrRTFEngineStyleSheet))] ref Array Style, [In] short AdditionalListsCount, [MarshalAs(UnmanagedType.SafeArray, SafeArraySubType = VarEnum.VT_RECORD, SafeArrayUserDefinedSubType = typeof(GrRTFEngineListProperties))][Out][In] ref Array Lists);

		/// <summary>
		/// StyleName is optional with no default value, so omitting it sends null;
		/// OnlyNextParagraph defaults to false.
		/// </summary>
		[DispId(81)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object SetStyle([MarshalAs(UnmanagedType.BStr)][In][Optional] string StyleName, [In][Optional][DefaultParameterValue(false)] bool OnlyNextParagraph);

		/// <summary>
		/// FileName and ImageFormat are required; ImageSizeType has no default value and falls to
		/// the enum's zero value when omitted. SizeX and SizeY default to -1, the rotation to 0,
		/// KeepProportions to true and both scale values to 100.
		/// </summary>
		[DispId(91)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteImageC([MarshalAs(UnmanagedType.BStr)][In] string FileName, [In] GrRtfEngineImageFormatConstants ImageFormat, [In][Optional] GrRtfEngineImageSizeConstants ImageSizeType, [DefaultParameterValue(-1d)][Optional][In] double SizeX, [DefaultParameterValue(-1d)][Optional][In] double SizeY, [In][DefaultParameterValue(0d)][Optional] double RotateAngleDegrees, [DefaultParameterValue(true)][Optional][In] bool KeepProportions, [DefaultParameterValue((short)100)][Optional][In] short ScaleX, [DefaultParameterValue((short)100)][In][Optional] short ScaleY);

		/// <summary>
		/// Struct form of WriteImageC; size information comes from GrRTFEngineImageDimensions
		/// passed by reference, and the rotation defaults to 0.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(135)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteImageS([MarshalAs(UnmanagedType.BStr)][In] string FileName, [In] GrRtfEngineImageFormatConstants ImageFormat, [ComAliasName("RTFENGINECOMLib.GrRTFEngineImageDimensions")][In][Out] ref GrRTFEngineImageDimensions ImageDimensions, [Optional][In][DefaultParameterValue(0d)] double RotateAngleDegrees);

		/// <summary>
		/// Text is required; Style defaults to "0" and ReplaceFieldCodes to false. WriteTextS has
		/// the same parameters but returns nothing.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(92)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteText([MarshalAs(UnmanagedType.BStr)][In] string Text, [In][Optional][DefaultParameterValue("0")][MarshalAs(UnmanagedType.BStr)] string Style, [In][DefaultParameterValue(false)][Optional] bool ReplaceFieldCodes);

		/// <summary>
		/// Unlike WriteText, Text is optional with no default value, so a call with no arguments
		/// sends a null BSTR.
		/// </summary>
		[DispId(93)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object WriteParagraph([In][Optional][MarshalAs(UnmanagedType.BStr)] string Text, [MarshalAs(UnmanagedType.BStr)][Optional][In][DefaultParameterValue("0")] string Style, [Optional][DefaultParameterValue(false)][In] bool ReplaceFieldCodes);

		/// <summary>
		/// Jumps is an optional short defaulting to 1.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(94)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteParagraphJump([DefaultParameterValue((short)1)][Optional][In] short Jumps);

		/// <summary>
		/// Parameterless; returns an object result.
		/// </summary>
		[DispId(95)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object WritePageJump();

		/// <summary>
		/// Both arguments are required: a bool and a 16-bit start page number.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(96)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetSectionFirstPageNumber([In] bool IsContinuous, [In] short StartPageNumber);

		/// <summary>
		/// Parameterless section setter.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(97)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetSectionWithTitlePage();

		/// <summary>
		/// Takes one page-number format enum by value.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(98)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetSectionPageNumberFormat([In] GrRtfEnginePageNumberFormatConstants NumberFormat);

		/// <summary>
		/// Header and HeaderLocation are required along with LeftAlignedStr; the centre and right
		/// strings default to "0".
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(102)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetSpecialHeader([In] GrRtfEnginePredefinedHeaderConstants Header, [In] GrRtfEngineHeaderLocationConstants HeaderLocation, [MarshalAs(UnmanagedType.BStr)][In] string LeftAlignedStr, [Optional][MarshalAs(UnmanagedType.BStr)][DefaultParameterValue("0")][In] string CenterAlignedStr, [MarshalAs(UnmanagedType.BStr)][In][Optional][DefaultParameterValue("0")] string RightAlignedStr);

		/// <summary>
		/// Footer counterpart of SetSpecialHeader with the same string defaults.
		/// </summary>
		[DispId(103)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetSpecialFooter([In] GrRtfEnginePredefinedFooterConstants Footer, [In] GrRtfEngineFooterLocationConstants FooterLocation, [In][MarshalAs(UnmanagedType.BStr)] string LeftAlignedStr, [Optional][In][MarshalAs(UnmanagedType.BStr)][DefaultParameterValue("0")] string CenterAlignedStr, [DefaultParameterValue("0")][MarshalAs(UnmanagedType.BStr)][In][Optional] string RightAlignedStr);

		/// <summary>
		/// All four arguments are required here, unlike SetSpecialHeader, where the centre and
		/// right strings are optional.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(104)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetSpecialHeader_BorderType([In] GrRtfEngineHeaderLocationConstants HeaderLocation, [In][MarshalAs(UnmanagedType.BStr)] string LeftAlignedStr, [In][MarshalAs(UnmanagedType.BStr)] string CenterAlignedStr, [MarshalAs(UnmanagedType.BStr)][In] string RightAlignedStr);

		/// <summary>
		/// Footer twin of SetSpecialHeader_BorderType, also with every string required.
		/// </summary>
		[DispId(105)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetSpecialFooter_BorderType([In] GrRtfEngineFooterLocationConstants FooterLocation, [In][MarshalAs(UnmanagedType.BStr)] string LeftAlignedStr, [In][MarshalAs(UnmanagedType.BStr)] string CenterAlignedStr, [In][MarshalAs(UnmanagedType.BStr)] string RightAlignedStr);

		/// <summary>
		/// Same signature as SetSpecialHeader_BorderType under a different DispId.
		/// </summary>
		[DispId(106)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetSpecialHeader_ProductType([In] GrRtfEngineHeaderLocationConstants HeaderLocation, [MarshalAs(UnmanagedType.BStr)][In] string LeftAlignedStr, [MarshalAs(UnmanagedType.BStr)][In] string CenterAlignedStr, [MarshalAs(UnmanagedType.BStr)][In] string RightAlignedStr);

		/// <summary>
		/// Section properties struct travels by reference in both directions.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(108)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetSectionFormatS([In][ComAliasName("RTFENGINECOMLib.GrRTFEngineSectionProperties")][Out] ref GrRTFEngineSectionProperties SectionProperties);

		/// <summary>
		/// Fills the caller's GrRTFEngineSectionProperties; the same struct type is used by
		/// SetSectionFormatS and WriteColumnsFormat.
		/// </summary>
		[DispId(109)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object GetSectionFormat([Out][In][ComAliasName("RTFENGINECOMLib.GrRTFEngineSectionProperties")] ref GrRTFEngineSectionProperties SectionProperties);

		/// <summary>
		/// Parameterless document setter.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(110)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetDocumentWithFacingPages();

		/// <summary>
		/// Takes the bookmark name as a BSTR; EndBookmark takes a name too, so pairing is by name,
		/// which this wrapper does not check.
		/// </summary>
		[DispId(112)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object StartBookmark([MarshalAs(UnmanagedType.BStr)][In] string BookMarkName);

		/// <summary>
		/// Takes the same name argument StartBookmark receives.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(113)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object EndBookmark([MarshalAs(UnmanagedType.BStr)][In] string BookMarkName);

		/// <summary>
		/// Both the bookmark name and its Text are required.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(114)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteBookmarkOnline([MarshalAs(UnmanagedType.BStr)][In] string BookMarkName, [In][MarshalAs(UnmanagedType.BStr)] string Text);

		/// <summary>
		/// NotePosition is optional and defaults to the Default position constant, not to the
		/// Bottom constant that SetDocumentNotesPositions uses.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(115)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteFootnote([In][MarshalAs(UnmanagedType.BStr)] string TextNote, [DefaultParameterValue(GrRtfEngineNotePositionConstants.grenpcNotePosition_Default)][In][Optional] GrRtfEngineNotePositionConstants NotePosition);

		/// <summary>
		/// Same shape and default as WriteFootnote.
		/// </summary>
		[DispId(116)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object WriteEndnote([MarshalAs(UnmanagedType.BStr)][In] string TextNote, [Optional][DefaultParameterValue(GrRtfEngineNotePositionConstants.grenpcNotePosition_Default)][In] GrRtfEngineNotePositionConstants NotePosition);

		/// <summary>
		/// FieldType is required; AdditionalInfo and InitialInfo default to "0".
		/// </summary>
		[DispId(117)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteField([In] GrRtfEngineFieldTypeConstants FieldType, [MarshalAs(UnmanagedType.BStr)][In][Optional][DefaultParameterValue("0")] string AdditionalInfo, [In][Optional][MarshalAs(UnmanagedType.BStr)][DefaultParameterValue("0")] string InitialInfo);

		/// <summary>
		/// Returns a double computed by the engine for the given text; this is one of the few calls
		/// that returns a plain number instead of an object.
		/// </summary>
		[DispId(118)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern double GetTextWidth([MarshalAs(UnmanagedType.BStr)][In] string Text);

		/// <summary>
		/// Prefix and Suffix default to "0" and HasTotalNumberOfPages to true.
		/// </summary>
		[DispId(119)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object WriteFormattedPageNumber([MarshalAs(UnmanagedType.BStr)][In][DefaultParameterValue("0")][Optional] string Prefix, [In][MarshalAs(UnmanagedType.BStr)][Optional][DefaultParameterValue("0")] string Suffix, [DefaultParameterValue(true)][Optional][In] bool HasTotalNumberOfPages);

		/// <summary>
		/// Rows and Columns are shorts, so at most 32767 of each can be requested; Widths is passed
		/// by reference and NumericData is required.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(124)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object StartTableDirectAccess([In] short Rows, [In] short Columns, [In] GrRtfEngineWidthConstants WidthType, [Out][In] ref Array Widths, [In] bool NumericData);

		/// <summary>
		/// Title defaults to true, so marking a row needs only its index.
		/// </summary>
		[DispId(125)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetTableTitleRow([In] short RowIndex, [In][Optional][DefaultParameterValue(true)] bool Title);

		/// <summary>
		/// Takes a rectangle of four 16-bit row and column values.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(126)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetTableMergedCells([In] short StartRow, [In] short StartColumn, [In] short EndRow, [In] short EndColumn);

		/// <summary>
		/// Selects by row and column; UnselectCellInTable is its parameterless counterpart.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(127)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SelectCellInTable([In] short Row, [In] short Column);

		/// <summary>
		/// Takes a single row and column pair.
		/// </summary>
		[DispId(128)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetTableExplodeCells([In] short Row, [In] short Column);

		/// <summary>
		/// DownToUp defaults to true when omitted.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(129)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteTableCellVertical([In] short Row, [In] short Column, [In][MarshalAs(UnmanagedType.BStr)] string CellContent, [Optional][In][DefaultParameterValue(true)] bool DownToUp);

		/// <summary>
		/// Row and Column are required; the defaults are single border style, all borders, left
		/// alignment, CharFormat -1, top vertical alignment and Inclusive false. CharFormat is a
		/// raw int rather than an enum.
		/// </summary>
		[DispId(130)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetTableCellStyleD([In] short Row, [In] short Column, [In][Optional][DefaultParameterValue(GrRtfEngineBorderStyleConstants.grebscBorderStyle_Single)] GrRtfEngineBorderStyleConstants BorderStyle, [In][Optional][DefaultParameterValue(GrRtfEngineBorderTypeConstants.grebtcBorderType_All)] GrRtfEngineBorderTypeConstants Borders, [In][Optional][DefaultParameterValue(GrRtfEngineAlignTypeConstants.greatcAlignType_Left)] GrRtfEngineAlignTypeConstants AlignStyle, [In][DefaultParameterValue(-1)][Optional] int CharFormat, [In][Optional][DefaultParameterValue(GrRtfEngineCellVertTextAlignConstants.grecvtacCellVertTextAlign_TopAligned)] GrRtfEngineCellVertTextAlignConstants VertTextAlign, [In][Optional][DefaultParameterValue(false)] bool Inclusive);

		/// <summary>
		/// Shading defaults match SetParagraphShadingD: no texture, both colours uint.MaxValue and
		/// 0 percent.
		/// </summary>
		[DispId(131)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetTableCellShading([In] short Row, [In] short Column, [In][Optional][DefaultParameterValue(GrRtfEngineTextureTypeConstants.gretxtcTextureType_None)] GrRtfEngineTextureTypeConstants Texture, [In][ComAliasName("stdole.OLE_COLOR")][DefaultParameterValue(uint.MaxValue)][Optional] uint Back, [Optional][DefaultParameterValue(uint.MaxValue)][ComAliasName("stdole.OLE_COLOR")][In] uint Front, [DefaultParameterValue((short)0)][Optional][In] short ShadingPercent);

		/// <summary>
		/// Range form of SetTableCellShading taking four corner values plus the same shading
		/// defaults.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(132)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetTableRangeShading([In] short StartRow, [In] short StartColumn, [In] short EndRow, [In] short EndColumn, [In][Optional][DefaultParameterValue(GrRtfEngineTextureTypeConstants.gretxtcTextureType_None)] GrRtfEngineTextureTypeConstants Texture, [In][Optional][ComAliasName("stdole.OLE_COLOR")][DefaultParameterValue(uint.MaxValue)] uint Back, [In][Optional][ComAliasName("stdole.OLE_COLOR")][DefaultParameterValue(uint.MaxValue)] uint Front, [In][Optional][DefaultParameterValue((short)0)] short ShadingPercent);

		/// <summary>
		/// Writes text to one cell addressed by two shorts.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(133)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteTableCell([In] short Row, [In] short Column, [In][MarshalAs(UnmanagedType.BStr)] string Text);

		/// <summary>
		/// Range form of WriteTableCell; all cell text arrives as one BSTR in CellsText.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(134)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteTableRange([In] short StartRow, [In] short StartColumn, [In] short EndRow, [In] short EndColumn, [In][MarshalAs(UnmanagedType.BStr)] string CellsText);

		/// <summary>
		/// ColumnCount, the vertical-line flag and the default spacing are required, with Sizes and
		/// Spaces arrays passed by reference.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(137)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetSectionColumnsFormat([In] short ColumnCount, [In] bool VerticalLine, [In] double DefaultColumnSpace, [In][Out] ref Array Sizes, [Out][In] ref Array Spaces);

		/// <summary>
		/// Every argument is optional. HeaderPosition and FooterPosition default to
		/// 1.2699999809265137, which is what a single-precision 1.27 becomes when widened to
		/// double, so equality tests against the literal 1.27 fail. Other defaults are no break,
		/// decimal numbering, start page 1, continuous numbering, title page and landscape all
		/// true.
		/// </summary>
		[DispId(138)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetSectionFormatD([In][Optional][DefaultParameterValue(GrRtfEngineSectionBreakTypeConstants.gresbtcSectionBreak_None)] GrRtfEngineSectionBreakTypeConstants SectBreak, [In][Optional][DefaultParameterValue(1.2699999809265137)] double HeaderPosition, [In][Optional][DefaultParameterValue(1.2699999809265137)] double FooterPosition, [In][DefaultParameterValue(GrRtfEnginePageNumberFormatConstants.grepnfcPageNumberFormat_Decimal)][Optional] GrRtfEnginePageNumberFormatConstants PageNoFormat, [In][DefaultParameterValue((short)1)][Optional] short StartPageNumber, [In][DefaultParameterValue(true)][Optional] bool ContinousNumbering, [In][Optional][DefaultParameterValue(true)] bool HasTitlePage, [In][DefaultParameterValue(true)][Optional] bool Landscape);

		/// <summary>
		/// Both structs are passed by reference in both directions.
		/// </summary>
		[DispId(139)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetPaperS([In][ComAliasName("RTFENGINECOMLib.GrRTFEnginePaperInfo")][Out] ref GrRTFEnginePaperInfo PaperInfo, [In][Out][ComAliasName("RTFENGINECOMLib.GrRTFEngineMarginInfo")] ref GrRTFEngineMarginInfo MarginInfo);

		/// <summary>
		/// The paper size enum plus explicit width and height are required, with margins supplied
		/// by the ref struct.
		/// </summary>
		[DispId(140)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetPaperD([In] GrRtfEnginePaperSizeConstants PaperSize, [Out][In][ComAliasName("RTFENGINECOMLib.GrRTFEngineMarginInfo")] ref GrRTFEngineMarginInfo MarginInfo, [In] double PaperWidth, [In] double PaperHeight);

		/// <summary>
		/// Parameterless; compare SetSectionFormatD, whose Landscape flag defaults to true.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(141)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetDocumentInLandscapeFormat();

		/// <summary>
		/// StartPageNumber defaults to 1.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(142)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetDocumentStartPageNumber([In][Optional][DefaultParameterValue((short)1)] short StartPageNumber);

		/// <summary>
		/// Same int language type as SetParagraphLanguage, at document level.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(143)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetDocumentDefaultLanguage([In] int Language);

		/// <summary>
		/// Returns the document language as int.
		/// </summary>
		[DispId(144)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int GetDocumentDefaultLanguage();

		/// <summary>
		/// Parameterless, with no way to pass false; the state is read back by
		/// GetDocumentWidowOrphanControl.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(145)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetDocumentWidowOrphanControl();

		/// <summary>
		/// Bool read-back for the document widow/orphan setting.
		/// </summary>
		[DispId(146)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool GetDocumentWidowOrphanControl();

		/// <summary>
		/// Both positions default to the Bottom constant, unlike WriteFootnote and WriteEndnote,
		/// which default to the Default constant.
		/// </summary>
		[DispId(147)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object SetDocumentNotesPositions([Optional][In][DefaultParameterValue(GrRtfEngineNotePositionConstants.grenpcNotePosition_Bottom)] GrRtfEngineNotePositionConstants FootnotesPosition, [Optional][In][DefaultParameterValue(GrRtfEngineNotePositionConstants.grenpcNotePosition_Bottom)] GrRtfEngineNotePositionConstants EndnotesPosition);

		/// <summary>
		/// Returns the footnote position enum directly.
		/// </summary>
		[DispId(148)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern GrRtfEngineNotePositionConstants GetDocumentFootnotesPosition();

		/// <summary>
		/// Returns the endnote position enum directly.
		/// </summary>
		[DispId(149)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern GrRtfEngineNotePositionConstants GetDocumentEndnotesPosition();

		/// <summary>
		/// HyphenationHotZone defaults to 0.75.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(150)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetDocumentHyphenationHotZone([DefaultParameterValue(0.75)][In][Optional] double HyphenationHotZone);

		/// <summary>
		/// Returns the hot zone as a double.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(151)]
		public virtual extern double GetDocumentHyphenationHotZone();

		/// <summary>
		/// Every argument is optional: all borders, the three alignment and surround flags true,
		/// single style, 0.50 pt width and colour uint.MaxValue.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(152)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetDocumentBordersD([In][DefaultParameterValue(GrRtfEngineBorderTypeConstants.grebtcBorderType_All)][Optional] GrRtfEngineBorderTypeConstants Type, [DefaultParameterValue(true)][Optional][In] bool AlignPageAndPrgraphBrdrs, [Optional][In][DefaultParameterValue(true)] bool PageBorderSurroundHeader, [DefaultParameterValue(true)][In][Optional] bool PageBorderSurroundFooter, [In][DefaultParameterValue(GrRtfEngineBorderStyleConstants.grebscBorderStyle_Single)][Optional] GrRtfEngineBorderStyleConstants Style, [In][Optional][DefaultParameterValue(GrRtfEngineBorderWidthConstants.grebwcBorderWidth_050PT)] GrRtfEngineBorderWidthConstants Width, [DefaultParameterValue(uint.MaxValue)][ComAliasName("stdole.OLE_COLOR")][Optional][In] uint Color);

		/// <summary>
		/// Struct form of SetDocumentBordersD; the border struct is In/Out and the three flags
		/// again default to true.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(153)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetDocumentBordersS([In][Out][ComAliasName("RTFENGINECOMLib.GrRTFEngineBorderInfo")] ref GrRTFEngineBorderInfo BorderInfo, [DefaultParameterValue(true)][Optional][In] bool AlignPageAndPrgraphBrdrs, [Optional][DefaultParameterValue(true)][In] bool PageBorderSurroundHeader, [In][Optional][DefaultParameterValue(true)] bool PageBorderSurroundFooter);

		/// <summary>
		/// Whole-document setter taking GrRTFEngineDocumentProperties by reference in both
		/// directions.
		/// </summary>
		[DispId(154)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetDocumentFormatS([Out][In][ComAliasName("RTFENGINECOMLib.GrRTFEngineDocumentProperties")] ref GrRTFEngineDocumentProperties DocumentProperties);

		/// <summary>
		/// Every argument is required: paper, margin and border structs by reference plus eleven
		/// scalar settings, so callers cannot rely on any defaults here.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(155)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetDocumentFormatD([Out][In][ComAliasName("RTFENGINECOMLib.GrRTFEnginePaperInfo")] ref GrRTFEnginePaperInfo PaperInfo, [ComAliasName("RTFENGINECOMLib.GrRTFEngineMarginInfo")][Out][In] ref GrRTFEngineMarginInfo MarginInfo, [In] short StartPageNumber, [In] bool FacingPages, [In] bool Landscape, [In] double DefaultTabSpacing, [In] int Language, [In] bool EnableWidowOrphanControl, [In] GrRtfEngineNotePositionConstants FootnotesPosition, [In] GrRtfEngineNotePositionConstants EndnotePositions, [In] double HyphenationHotZone, [In] bool AlignPageAndParagraphBorders, [In] bool PageBorderSurroundHeader, [In] bool PageBorderSurroundFooter, [ComAliasName("RTFENGINECOMLib.GrRTFEngineBorderInfo")][Out][In] ref GrRTFEngineBorderInfo BorderInfo);

		/// <summary>
		/// TableFollow defaults to false.
		/// </summary>
		[DispId(156)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteSectionColumnJump([In][Optional][DefaultParameterValue(false)] bool TableFollow);

		/// <summary>
		/// Type defaults to the page-jump section constant.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(157)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteSectionJump([Optional][DefaultParameterValue(GrRtfEngineSectionJumpConstants.gresjcSectionJump_PageJump)][In] GrRtfEngineSectionJumpConstants Type);

		/// <summary>
		/// LevelDepth is required; IncludePageNumber defaults to true, and BookmarkRange is
		/// optional without a default, so omitting it sends null rather than "0".
		/// </summary>
		[DispId(158)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteTOCLD([In] short LevelDepth, [In][Optional][DefaultParameterValue(true)] bool IncludePageNumber, [MarshalAs(UnmanagedType.BStr)][In][Optional] string BookmarkRange);

		/// <summary>
		/// StyleLookedFor is required; TOCLevel defaults to 1, IncludePageNumber to true and
		/// BookmarkRange to "0", unlike WriteTOCLD, where an omitted range is null.
		/// </summary>
		[DispId(159)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteTOCSLF([In][MarshalAs(UnmanagedType.BStr)] string StyleLookedFor, [Optional][In][DefaultParameterValue((short)1)] short TOCLevel, [Optional][DefaultParameterValue(true)][In] bool IncludePageNumber, [DefaultParameterValue("0")][Optional][MarshalAs(UnmanagedType.BStr)][In] string BookmarkRange);

		/// <summary>
		/// LevelCount goes with two arrays passed by reference; keeping them as long as LevelCount
		/// is left to the caller.
		/// </summary>
		[DispId(160)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteTOCLC([In] short LevelCount, [In][Out] ref Array TOCLevels, [In][Out] ref Array StylesLookedFor, [Optional][DefaultParameterValue(true)][In] bool IncludePageNumber, [Optional][DefaultParameterValue("0")][In][MarshalAs(UnmanagedType.BStr)] string BookmarkRange);

		/// <summary>
		/// AddAllDefaultLists defaults to true.
		/// </summary>
		[DispId(161)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object StartDocumentListTable([In][Optional][DefaultParameterValue(true)] bool AddAllDefaultLists);

		/// <summary>
		/// Adds one list described by GrRTFEngineListProperties passed by reference in both
		/// directions.
		/// </summary>
		[DispId(162)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteListToListTableS([Out][In][ComAliasName("RTFENGINECOMLib.GrRTFEngineListProperties")] ref GrRTFEngineListProperties ListProperties);

		/// <summary>
		/// Every argument is required; ListNumberingType is an array passed by reference next to
		/// the NumberOfLevels count.
		/// </summary>
		[DispId(163)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteListToListTableD([MarshalAs(UnmanagedType.BStr)][In] string ListName, [In] short NumberOfLevels, [Out][In] ref Array ListNumberingType, [In] GrRtfEngineListJustifyConstants Justify, [In] GrRtfEngineListSeparatorConstants ListSeparator, [In] GrRtfEngineBulletTypeConstants BulletType, [In][MarshalAs(UnmanagedType.BStr)] string Suffix);

		/// <summary>
		/// Parameterless closing call for the list table.
		/// </summary>
		[DispId(164)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object EndDocumentListTable();

		/// <summary>
		/// Every argument is optional: paper size A4, width and height 0, the four page margins 2.5
		/// each, and header and footer margins 1.25 each.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(165)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetPaperAndDocumentMargin([DefaultParameterValue(GrRtfEnginePaperSizeConstants.grepscPaperSize_A4)][Optional][In] GrRtfEnginePaperSizeConstants PaperSize, [Optional][DefaultParameterValue(0d)][In] double PaperWidth, [DefaultParameterValue(0d)][Optional][In] double PaperHeight, [DefaultParameterValue(2.5)][Optional][In] double LeftMargin, [Optional][DefaultParameterValue(2.5)][In] double RightMargin, [Optional][DefaultParameterValue(2.5)][In] double TopMargin, [DefaultParameterValue(2.5)][Optional][In] double BottomMargin, [DefaultParameterValue(1.25)][In][Optional] double HeaderMargin, [DefaultParameterValue(1.25)][Optional][In] double FooterMargin);

		/// <summary>
		/// Flat form of SetDocumentFormatD with paper size and the six margins as separate doubles;
		/// only the border struct goes by reference, and no argument is optional.
		/// </summary>
		[DispId(166)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetDocumentFormatDD([In] GrRtfEnginePaperSizeConstants PaperSize, [In] double PaperWidth, [In] double PaperHeight, [In] double LeftMargin, [In] double RightMargin, [In] double TopMargin, [In] double BottomMargin, [In] double HeaderMargin, [In] double FooterMargin, [In] short StartPageNumber, [In] bool FacingPages, [In] bool Landscape, [In] double DefaultTabSpacing, [In] int Language, [In] bool EnableWidowOrphanControl, [In] GrRtfEngineNotePositionConstants FootnotesPosition, [In] GrRtfEngineNotePositionConstants EndnotePositions, [In] double HyphenationHotZone, [In] bool AlignPageAndParagraphBorders, [In] bool PageBorderSurroundHeader, [In] bool PageBorderSurroundFooter, [ComAliasName("RTFENGINECOMLib.GrRTFEngineBorderInfo")][In][Out] ref GrRTFEngineBorderInfo BorderInfo);

		/// <summary>
		/// Takes one row of cell values as an array passed by reference.
		/// </summary>
		[DispId(121)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object WriteDefinitionsTableRow([Out][In] ref Array RowCells);

		/// <summary>
		/// Parameterless closing call for the definitions table.
		/// </summary>
		[DispId(122)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object EndDefinitionsTable();

		/// <summary>
		/// ColumnsCount and WidthType are by value; contents, widths and the four per-cell
		/// formatting arrays are all by reference.
		/// </summary>
		[DispId(169)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object WriteTableOnlineSD([In] short ColumnsCount, [Out][In] ref Array Contents, [In] GrRtfEngineWidthConstants WidthType, [In][Out] ref Array Widths, [In][Out] ref Array BorderStyles, [Out][In] ref Array Borders, [In][Out] ref Array AlignStyle, [Out][In] ref Array FontAttributes);

		/// <summary>
		/// Adds table-wide border style and border type to the arrays of WriteTableOnlineSD, and
		/// passes TextureInfo as a SAFEARRAY of tagGrRTFEngineTextureInfo records.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(170)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteTableOnlineD([In] short ColumnsCount, [Out][In] ref Array Contents, [In] GrRtfEngineWidthConstants WidthType, [Out][In] ref Array Widths, [In] GrRtfEngineBorderStyleConstants TableBorderStyles, [In] GrRtfEngineBorderTypeConstants TableBorders, [Out][In] ref Array BorderStyles, [Out][In] ref Array Borders, [Out][In] ref Array AlignStyle, [Out][In] ref Array FontAttributes, [MarshalAs(UnmanagedType.SafeArray, SafeArraySubType = VarEnum.VT_RECORD, SafeArrayUserDefinedSubType = typeof(tagGrRTFEngineTextureInfo))][Out][In] ref Array TextureInfo);

		/// <summary>
		/// Style-name form of the online table writer; per-column formatting comes from the Styles
		/// array instead of separate border and alignment arrays.
		/// </summary>
		[DispId(171)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteTableOnlineS([In] short ColumnsCount, [Out][In] ref Array Contents, [In] GrRtfEngineWidthConstants WidthType, [Out][In] ref Array Widths, [In][Out] ref Array Styles);

		/// <summary>
		/// Takes title and content column counts, each paired with arrays of widths and styles,
		/// with Titles also passed by reference.
		/// </summary>
		[DispId(172)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object StartDefinitionsTable([In] short TitleColumnCount, [Out][In] ref Array TitlesWidths, [Out][In] ref Array Titles, [Out][In] ref Array TitleStyles, [In] short ContentsColCount, [Out][In] ref Array ContentsWidths, [Out][In] ref Array ContentsStyles);

		/// <summary>
		/// NumericData defaults to true here, whereas StartTableDirectAccess requires it.
		/// </summary>
		[DispId(173)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object StartTable([In] short ColumnsCount, [In] GrRtfEngineWidthConstants WidthType, [Out][In] ref Array Widths, [DefaultParameterValue(true)][Optional][In] bool NumericData);

		/// <summary>
		/// ColumnsDisplayed is required; FirstReusedColumn defaults to 2, RowSeparator to the
		/// border constant, and VirtualSeparator to a string made of two backslash characters
		/// followed by "par ".
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(174)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetTableVirtualColumns([In] short ColumnsDisplayed, [In][Optional][DefaultParameterValue((short)2)] short FirstReusedColumn, [In][DefaultParameterValue(GrRtfEngineRowSeparatorConstants.grerscRowSeparator_Border)][Optional] GrRtfEngineRowSeparatorConstants RowSeparator, [Optional][DefaultParameterValue("\\\\par ")][In][MarshalAs(UnmanagedType.BStr)] string VirtualSeparator);

		/// <summary>
		/// Takes only a Styles array by reference.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(175)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetTableDataFormatS([Out][In] ref Array Styles);

		/// <summary>
		/// Four per-column formatting arrays by reference.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(176)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetTableDataFormatSD([Out][In] ref Array BorderStyles, [Out][In] ref Array Borders, [Out][In] ref Array AlignStyles, [Out][In] ref Array FontAttributes);

		/// <summary>
		/// Single-column form of SetTableDataFormatSD; defaults are single border style, all
		/// borders, left alignment, FontAttributes -1 and Inclusive false.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(177)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetTableDataFormatD([In] short ColumnNo, [In][Optional][DefaultParameterValue(GrRtfEngineBorderStyleConstants.grebscBorderStyle_Single)] GrRtfEngineBorderStyleConstants BorderStyle, [In][DefaultParameterValue(GrRtfEngineBorderTypeConstants.grebtcBorderType_All)][Optional] GrRtfEngineBorderTypeConstants Borders, [In][Optional][DefaultParameterValue(GrRtfEngineAlignTypeConstants.greatcAlignType_Left)] GrRtfEngineAlignTypeConstants AlignStyle, [In][DefaultParameterValue(-1)][Optional] int FontAttributes, [In][DefaultParameterValue(false)][Optional] bool Inclusive);

		/// <summary>
		/// Parameterless closing call for tables.
		/// </summary>
		[DispId(178)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object EndTable();

		/// <summary>
		/// Writes one row from five arrays plus TextureInfo, which is marshaled as a SAFEARRAY of
		/// texture records.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(179)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteTableLine([Out][In] ref Array Cells, [In][Out] ref Array BorderStyles, [Out][In] ref Array Borders, [Out][In] ref Array AlignStyle, [Out][In] ref Array FontAttributes, [MarshalAs(UnmanagedType.SafeArray, SafeArraySubType = VarEnum.VT_RECORD, SafeArrayUserDefinedSubType = typeof(tagGrRTFEngineTextureInfo))][In][Out] ref Array TextureInfo);

		/// <summary>
		/// TitleColumnsCount comes with the Titles, StartColumn and EndColumn arrays;
		/// RepeatOnNewPage defaults to true.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(180)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteTableTitle([In] short TitleColumnsCount, [Out][In] ref Array Titles, [MarshalAs(UnmanagedType.BStr)][In] string Style, [Out][In] ref Array StartColumn, [Out][In] ref Array EndColumn, [DefaultParameterValue(true)][Optional][In] bool RepeatOnNewPage);

		/// <summary>
		/// Both indents are optional and default to 0.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(181)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetParagraphHanging([In][Optional][DefaultParameterValue(0d)] double HangingIndent, [Optional][DefaultParameterValue(0d)][In] double LeftIndent);

		/// <summary>
		/// ExcludeData defaults to false.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(182)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetSpecialFooter_FileInfo([In] GrRtfEngineFooterLocationConstants FooterLocation, [DefaultParameterValue(false)][In][Optional] bool ExcludeData);

		/// <summary>
		/// Parameterless; undoes a prior SelectCellInTable call.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(183)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object UnselectCellInTable();

		/// <summary>
		/// Parameterless closing call for direct-access tables.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(184)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object EndTableDirectAccess();

		/// <summary>
		/// Takes the section properties struct together with Sizes and Spaces arrays, all by
		/// reference.
		/// </summary>
		[DispId(185)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object WriteColumnsFormat([Out][In][ComAliasName("RTFENGINECOMLib.GrRTFEngineSectionProperties")] ref GrRTFEngineSectionProperties SectionProperties, [Out][In] ref Array Sizes, [In][Out] ref Array Spaces);

		/// <summary>
		/// Clears borders for one column index given as a short.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(187)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object ResetTableColumnBorders([In] short ColumnNo);

		/// <summary>
		/// Parameterless all-columns counterpart of ResetTableColumnBorders.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(188)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object ResetTableAllColumnBorders();

		/// <summary>
		/// Range form of SetTableCellStyleD with the same defaults after the four corner values.
		/// </summary>
		[DispId(189)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object SetTableRangeStyleD([In] short StartRow, [In] short StartColumn, [In] short EndRow, [In] short EndColumn, [In][Optional][DefaultParameterValue(GrRtfEngineBorderStyleConstants.grebscBorderStyle_Single)] GrRtfEngineBorderStyleConstants BorderStyle, [In][Optional][DefaultParameterValue(GrRtfEngineBorderTypeConstants.grebtcBorderType_All)] GrRtfEngineBorderTypeConstants Borders, [In][DefaultParameterValue(GrRtfEngineAlignTypeConstants.greatcAlignType_Left)][Optional] GrRtfEngineAlignTypeConstants AlignStyle, [In][Optional][DefaultParameterValue(-1)] int CharFormat, [In][Optional][DefaultParameterValue(GrRtfEngineCellVertTextAlignConstants.grecvtacCellVertTextAlign_TopAligned)] GrRtfEngineCellVertTextAlignConstants VertTextAlign, [DefaultParameterValue(false)][Optional][In] bool Inclusive);

		/// <summary>
		/// Range form of SetTableCellStyleS; styles arrive as one BSTR.
		/// </summary>
		[DispId(190)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetTableRangeStyleS([In] short StartRow, [In] short StartColumn, [In] short EndRow, [In] short EndColumn, [MarshalAs(UnmanagedType.BStr)][In] string Styles);

		/// <summary>
		/// ShapePosition is by reference; NumberOfProperties counts the ShapeProperties SAFEARRAY
		/// of records, and wrapping style, text and text style are required.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(191)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteShape([In][Out][ComAliasName("RTFENGINECOMLib.GrRTFEngineShapePosition")] ref GrRTFEngineShapePosition ShapePosition, [In] short NumberOfProperties, [Out][In][MarshalAs(UnmanagedType.SafeArray, SafeArraySubType = VarEnum.VT_RECORD, SafeArrayUserDefinedSubType = typeof(GrRTFEngineShapeProperties))] ref Array ShapeProperties, [In] GrRtfEngineShapeWrapingStyleConstants WrappingStyle, [MarshalAs(UnmanagedType.BStr)][In] string TextInShape, [In][MarshalAs(UnmanagedType.BStr)] string TextStyle);

		/// <summary>
		/// Same position and property arguments as WriteShape, without the text; WrappingStyle
		/// defaults to the none constant.
		/// </summary>
		[DispId(192)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object StartShape([Out][In][ComAliasName("RTFENGINECOMLib.GrRTFEngineShapePosition")] ref GrRTFEngineShapePosition ShapePosition, [In] short NumberOfProperties, [In][Out][MarshalAs(UnmanagedType.SafeArray, SafeArraySubType = VarEnum.VT_RECORD, SafeArrayUserDefinedSubType = typeof(GrRTFEngineShapeProperties))] ref Array ShapeProperties, [In][DefaultParameterValue(GrRtfEngineShapeWrapingStyleConstants.greswscShapeWraptingStyle_None)][Optional] GrRtfEngineShapeWrapingStyleConstants WrappingStyle);

		/// <summary>
		/// Parameterless closing call for shapes.
		/// </summary>
		[DispId(193)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object EndShape();

		/// <summary>
		/// Position and size are four required doubles along with text and style; WrappingStyle
		/// defaults to none, HorizontalOrigin to from-column and VerticalOrigin to from-paragraph.
		/// </summary>
		[DispId(194)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object WriteFrame([In] double Top, [In] double Left, [In] double Width, [In] double Height, [MarshalAs(UnmanagedType.BStr)][In] string TextInFrame, [In][MarshalAs(UnmanagedType.BStr)] string TextStyle, [DefaultParameterValue(GrRtfEngineShapeWrapingStyleConstants.greswscShapeWraptingStyle_None)][In][Optional] GrRtfEngineShapeWrapingStyleConstants WrappingStyle, [In][Optional][DefaultParameterValue(GrRtfEngineShapeHorizontalOriginConstants.greshocShapeHorizontalOrigin_FromColumn)] GrRtfEngineShapeHorizontalOriginConstants HorizontalOrigin, [In][ComAliasName("RTFENGINECOMLib.GrRtfEngineShapeVeritcalOriginConstants")][DefaultParameterValue(GrRtfEngineShapeVeritcalOriginConstants.gresvocShapeVerticalOrigin_FromParagraph)][Optional] GrRtfEngineShapeVeritcalOriginConstants VerticalOrigin);

		/// <summary>
		/// Same position and origin defaults as WriteFrame but with no text arguments.
		/// </summary>
		[DispId(195)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object StartFrame([In] double Top, [In] double Left, [In] double Width, [In] double Height, [DefaultParameterValue(GrRtfEngineShapeWrapingStyleConstants.greswscShapeWraptingStyle_None)][Optional][In] GrRtfEngineShapeWrapingStyleConstants WrappingStyle, [Optional][In][DefaultParameterValue(GrRtfEngineShapeHorizontalOriginConstants.greshocShapeHorizontalOrigin_FromColumn)] GrRtfEngineShapeHorizontalOriginConstants HorizontalOrigin, [DefaultParameterValue(GrRtfEngineShapeVeritcalOriginConstants.gresvocShapeVerticalOrigin_FromParagraph)][In][ComAliasName("RTFENGINECOMLib.GrRtfEngineShapeVeritcalOriginConstants")][Optional] GrRtfEngineShapeVeritcalOriginConstants VerticalOrigin);

		/// <summary>
		/// Parameterless closing call for frames.
		/// </summary>
		[DispId(196)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object EndFrame();

		/// <summary>
		/// AdditionalShapeProperties is a single struct passed by reference, not an array, even
		/// though AdditionalPropertiesCount is a count.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(197)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteImageInPictureFrame([ComAliasName("RTFENGINECOMLib.GrRTFEngineShapePosition")][In][Out] ref GrRTFEngineShapePosition ShapePosition, [MarshalAs(UnmanagedType.BStr)][In] string ImageFileName, [In] GrRtfEngineImageFormatConstants ImageFormat, [In] GrRtfEngineShapeWrapingStyleConstants WrappingStyle, [In] short AdditionalPropertiesCount, [Out][In][ComAliasName("RTFENGINECOMLib.GrRTFEngineShapeProperties")] ref GrRTFEngineShapeProperties AdditionalShapeProperties);

		/// <summary>
		/// Same single-struct property argument as WriteImageInPictureFrame, without the image
		/// file.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(198)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object StartPictureFrame([In][Out][ComAliasName("RTFENGINECOMLib.GrRTFEngineShapePosition")] ref GrRTFEngineShapePosition ShapePosition, [In] GrRtfEngineShapeWrapingStyleConstants WrappingStyle, [In] short AdditionalPropertiesCount, [Out][In][ComAliasName("RTFENGINECOMLib.GrRTFEngineShapeProperties")] ref GrRTFEngineShapeProperties AdditionalShapeProperties);

		/// <summary>
		/// Parameterless closing call for picture frames.
		/// </summary>
		[DispId(199)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object EndPictureFrame();

		/// <summary>
		/// ImageFormat defaults to the BMP constant.
		/// </summary>
		[DispId(200)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object WritePageBackground([MarshalAs(UnmanagedType.BStr)][In] string ImageFileName, [DefaultParameterValue(GrRtfEngineImageFormatConstants.greimfcImageFormat_BMP)][In][Optional] GrRtfEngineImageFormatConstants ImageFormat);

		/// <summary>
		/// Name is required; Address, Phone, Fax and EMail default to "0", while URL defaults to an
		/// empty string rather than "0".
		/// </summary>
		[DispId(201)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object SetCompanyInfo([MarshalAs(UnmanagedType.BStr)][In] string Name, [MarshalAs(UnmanagedType.BStr)][Optional][In][DefaultParameterValue("0")] string Address, [In][DefaultParameterValue("0")][MarshalAs(UnmanagedType.BStr)][Optional] string Phone, [In][MarshalAs(UnmanagedType.BStr)][DefaultParameterValue("0")][Optional] string Fax, [MarshalAs(UnmanagedType.BStr)][Optional][In][DefaultParameterValue("0")] string EMail, [DefaultParameterValue("")][In][MarshalAs(UnmanagedType.BStr)][Optional] string URL);

		/// <summary>
		/// FileName is an optional string passed by reference, so the server may hand back a
		/// different string; ImageFormat defaults to BMP.
		/// </summary>
		[DispId(202)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetCompanyLogo([Optional][MarshalAs(UnmanagedType.BStr)][In][Out] ref string FileName, [In][DefaultParameterValue(GrRtfEngineImageFormatConstants.greimfcImageFormat_BMP)][Optional] GrRtfEngineImageFormatConstants ImageFormat);

		/// <summary>
		/// Takes the title as a single required BSTR.
		/// </summary>
		[DispId(203)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetCurrentTitle([MarshalAs(UnmanagedType.BStr)][In] string Title);

		/// <summary>
		/// ReferencesCount is paired with two arrays passed by reference.
		/// </summary>
		[DispId(204)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object SetStudyInfo([In][MarshalAs(UnmanagedType.BStr)] string Name, [In] short ReferencesCount, [In][Out] ref Array ReferencesSize, [Out][In] ref Array References);

		/// <summary>
		/// NoBreak defaults to true.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(205)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetHeaderPageNoBreak([Optional][DefaultParameterValue(true)][In] bool NoBreak);

		/// <summary>
		/// Parameterless; returns an object result.
		/// </summary>
		[DispId(206)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object WriteHeaderPage1();

		/// <summary>
		/// Parts is a 32-bit int whose interpretation belongs to the engine.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(207)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteHeaderPage2([In] int Parts);

		/// <summary>
		/// PartsAndJumpsCount is a short paired with an array passed by reference.
		/// </summary>
		[DispId(208)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteHeaderPage([In] short PartsAndJumpsCount, [Out][In] ref Array PartsAndJumps);

		/// <summary>
		/// Returns the current column as a short.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(209)]
		public virtual extern short GetCurrentColumn();

		/// <summary>
		/// Returns the current section as a short.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(210)]
		public virtual extern short GetCurrentSection();

		/// <summary>
		/// DateTime is passed as a BSTR, so any formatting or parsing of it happens in the engine,
		/// not in .NET.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(211)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetDocumentDateTime([MarshalAs(UnmanagedType.BStr)][In] string DateTime);

		/// <summary>
		/// Parameterless; returns an object result, like WriteHeaderPage_CompanyInfo, _Title,
		/// _DateTime and _Revisions that follow.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(212)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteHeaderPage_StudyInfo();

		/// <summary>
		/// Parameterless header-page writer.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(213)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteHeaderPage_CompanyInfo();

		/// <summary>
		/// Parameterless header-page writer.
		/// </summary>
		[DispId(214)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteHeaderPage_Title();

		/// <summary>
		/// Parameterless header-page writer.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(215)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteHeaderPage_DateTime();

		/// <summary>
		/// Parameterless header-page writer.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(216)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteHeaderPage_Revisions();

		/// <summary>
		/// Two counts bracket the arrays: ColumnsCount goes with the titles and widths, and
		/// RowsCount is a separate short.
		/// </summary>
		[DispId(218)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetRevisionsInfo([In] short ColumnsCount, [Out][In] ref Array ColumnsTitles, [Out][In] ref Array RevisionsWidth, [In] short RowsCount);

		/// <summary>
		/// All arguments are optional: ListIndex defaults to -1, both indents to 0 and OutlineLevel
		/// to the level-1 constant.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(219)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetParagraphListI([Optional][In][DefaultParameterValue((short)-1)] short ListIndex, [Optional][DefaultParameterValue(0d)][In] double HangingIndent, [Optional][DefaultParameterValue(0d)][In] double LeftIndent, [In][DefaultParameterValue(GrRtfEngineListLevelConstants.grellcListLevel_Level1)][Optional] GrRtfEngineListLevelConstants OutlineLevel);

		/// <summary>
		/// Name-keyed twin of SetParagraphListI; ListName is required and the other defaults are
		/// the same.
		/// </summary>
		[DispId(220)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetParagraphListN([MarshalAs(UnmanagedType.BStr)][In] string ListName, [DefaultParameterValue(0d)][Optional][In] double HangingIndent, [Optional][DefaultParameterValue(0d)][In] double LeftIndent, [In][Optional][DefaultParameterValue(GrRtfEngineListLevelConstants.grellcListLevel_Level1)] GrRtfEngineListLevelConstants OutlineLevel);

		/// <summary>
		/// Styles for one cell arrive as a single BSTR.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(222)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetTableCellStyleS([In] short Row, [In] short Column, [In][MarshalAs(UnmanagedType.BStr)] string Styles);

		/// <summary>
		/// The three title strings are required; UserBMP defaults to "0".
		/// </summary>
		[DispId(223)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetSpecialHeader_ProductTypeTable([In] GrRtfEngineHeaderLocationConstants HeaderLocation, [In][MarshalAs(UnmanagedType.BStr)] string LeftDocumentTitle, [MarshalAs(UnmanagedType.BStr)][In] string CenterDocumentTitle, [In][MarshalAs(UnmanagedType.BStr)] string RightDocumentTitle, [MarshalAs(UnmanagedType.BStr)][DefaultParameterValue("0")][In][Optional] string UserBMP);

		/// <summary>
		/// RemarksRowCount defaults to 1.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(224)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetRemarksInfo([In][DefaultParameterValue((short)1)][Optional] short RemarksRowCount);

		/// <summary>
		/// BorderStyle and Borders are required; the shading arguments share the defaults of
		/// SetTableCellShading.
		/// </summary>
		[DispId(225)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetTableNextLineFormat([In] GrRtfEngineBorderStyleConstants BorderStyle, [In] GrRtfEngineBorderTypeConstants Borders, [In][Optional][DefaultParameterValue(GrRtfEngineTextureTypeConstants.gretxtcTextureType_None)] GrRtfEngineTextureTypeConstants Texture, [In][Optional][DefaultParameterValue(uint.MaxValue)][ComAliasName("stdole.OLE_COLOR")] uint Back, [Optional][ComAliasName("stdole.OLE_COLOR")][DefaultParameterValue(uint.MaxValue)][In] uint Front, [Optional][DefaultParameterValue((short)0)][In] short ShadingPercent);

		/// <summary>
		/// Takes the substitution type enum, a double to match and the replacement string.
		/// </summary>
		[DispId(226)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetTableNumericSubst([In] GrRtfEngineSubstitutionTypeConstants SubstType, [In] double Value, [In][MarshalAs(UnmanagedType.BStr)] string SubstValue);

		/// <summary>
		/// ColumnsCount comes with the Columns and Formats arrays passed by reference.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(227)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetTableNumericFormat([In] short ColumnsCount, [In][Out] ref Array Columns, [Out][In] ref Array Formats);

		/// <summary>
		/// Single-column form of SetTableNumericFormat; the format is a raw int.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(229)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetTableNumericFormatI([In] short ColumnIndex, [In] int NumericFormat);

		/// <summary>
		/// Same signature as WriteTableLine under a different DispId.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(230)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteTableLineD([Out][In] ref Array Cells, [In][Out] ref Array BorderStyles, [Out][In] ref Array Borders, [Out][In] ref Array AlignStyle, [Out][In] ref Array FontAttributes, [Out][In][MarshalAs(UnmanagedType.SafeArray, SafeArraySubType = VarEnum.VT_RECORD, SafeArrayUserDefinedSubType = typeof(tagGrRTFEngineTextureInfo))] ref Array TextureInfo);

		/// <summary>
		/// Parameterless header-page writer.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(231)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteHeaderPage_Remarks();

		/// <summary>
		/// Space defaults to 0.029999999329447746, a single-precision 0.03 widened to double, so an
		/// exact comparison with 0.03 read back from GetSpaceBetweenTableCells can fail.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(232)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetSpaceBetweenTableCells([Optional][DefaultParameterValue(0.029999999329447746)][In] double Space);

		/// <summary>
		/// Returns the cell spacing as a double.
		/// </summary>
		[DispId(233)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern double GetSpaceBetweenTableCells();

		/// <summary>
		/// Short form of OpenDocument taking only the path; CreateDefaultRTFHeader defaults to
		/// true.
		/// </summary>
		[DispId(234)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object OpenDocumentS([MarshalAs(UnmanagedType.BStr)][In] string PathFile, [In][Optional][DefaultParameterValue(true)] bool CreateDefaultRTFHeader);

		/// <summary>
		/// ResetSectionProperties defaults to false.
		/// </summary>
		[DispId(235)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object StartNewSection([Optional][In][DefaultParameterValue(false)] bool ResetSectionProperties);

		/// <summary>
		/// Uses the same single-precision 0.03 default as SetSpaceBetweenTableCells.
		/// </summary>
		[DispId(236)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetTableLeftEdgePosition([DefaultParameterValue(0.029999999329447746)][Optional][In] double Space);

		/// <summary>
		/// Returns the left edge position as a double.
		/// </summary>
		[DispId(237)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern double GetTableLeftEdgePosition();

		/// <summary>
		/// Both the template path and the LoadStyles flag are required.
		/// </summary>
		[DispId(238)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object UseTemplateFile([In][MarshalAs(UnmanagedType.BStr)] string TemplateFileName, [In] bool LoadStyles);

		/// <summary>
		/// Parameterless; paired by name with EndFileTable, with no pairing check in this wrapper.
		/// </summary>
		[DispId(239)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object StartFileTable();

		/// <summary>
		/// FSTypes and FilePath are required; SubdocName is optional without a default, so omitting
		/// it sends null.
		/// </summary>
		[DispId(240)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object WriteFileInFileTable([In] GrRtfEngineFileSystemConstants FSTypes, [In][MarshalAs(UnmanagedType.BStr)] string FilePath, [MarshalAs(UnmanagedType.BStr)][In][Optional] string SubdocName);

		/// <summary>
		/// Parameterless closing call for the file table.
		/// </summary>
		[DispId(241)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object EndFileTable();

		/// <summary>
		/// Takes the subdocument name as a BSTR.
		/// </summary>
		[DispId(242)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object InsertSubdocument([In][MarshalAs(UnmanagedType.BStr)] string SubdocName);

		/// <summary>
		/// Returns void, so a failing HRESULT is the only failure signal and surfaces as an
		/// exception.
		/// </summary>
		[DispId(243)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void PrintDocument([In][MarshalAs(UnmanagedType.BStr)] string DocPathName);

		/// <summary>
		/// Returns the engine's document path as a managed string converted from a BSTR.
		/// </summary>
		[DispId(244)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string GetDocumentPath();

		/// <summary>
		/// Returns a double width computed by the engine.
		/// </summary>
		[DispId(245)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern double GetMaximalAvailableWidth();

		/// <summary>
		/// Symbol is required; ExtraText, SubscriptText and SuperscriptText default to empty
		/// strings, not "0". Returns void.
		/// </summary>
		[DispId(246)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void WriteSymbolText([In][MarshalAs(UnmanagedType.BStr)] string Symbol, [MarshalAs(UnmanagedType.BStr)][DefaultParameterValue("")][In][Optional] string ExtraText, [MarshalAs(UnmanagedType.BStr)][DefaultParameterValue("")][Optional][In] string SubscriptText, [MarshalAs(UnmanagedType.BStr)][Optional][DefaultParameterValue("")][In] string SuperscriptText);

		/// <summary>
		/// Same arguments and defaults as WriteText, but returns void, so any status comes only
		/// through an exception on a failing HRESULT.
		/// </summary>
		[DispId(247)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void WriteTextS([MarshalAs(UnmanagedType.BStr)][In] string Text, [MarshalAs(UnmanagedType.BStr)][In][Optional][DefaultParameterValue("0")] string Style, [DefaultParameterValue(false)][In][Optional] bool ReplaceFieldCodes);

		/// <summary>
		/// Void form of WriteTableLine with the same arrays and the same record SAFEARRAY for
		/// TextureInfo.
		/// </summary>
		[DispId(248)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void WriteTableLineS([In][Out] ref Array Cells, [Out][In] ref Array BorderStyles, [In][Out] ref Array Borders, [In][Out] ref Array AlignStyle, [In][Out] ref Array FontAttributes, [MarshalAs(UnmanagedType.SafeArray, SafeArraySubType = VarEnum.VT_RECORD, SafeArrayUserDefinedSubType = typeof(tagGrRTFEngineTextureInfo))][Out][In] ref Array TextureInfo);

		/// <summary>
		/// Void form of WriteTableTitle with the same defaults.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(249)]
		public virtual extern void WriteTableTitleS([In] short TitleColumnsCount, [In][Out] ref Array Titles, [MarshalAs(UnmanagedType.BStr)][In] string Style, [In][Out] ref Array StartColumn, [Out][In] ref Array EndColumn, [Optional][DefaultParameterValue(true)][In] bool RepeatOnNewPage);

		/// <summary>
		/// Unlike WriteTableLineS, TextureInfo here has no SafeArray record-type attribute, so it
		/// is marshaled under the default rules for Array.
		/// </summary>
		[DispId(250)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void WriteTableLineS_Ex([In][Out] ref Array Cells, [Out][In] ref Array BorderStyles, [In][Out] ref Array Borders, [In][Out] ref Array AlignStyle, [In][Out] ref Array FontAttributes, [Out][In] ref Array TextureInfo);
	
		/// <summary>
		/// Handlers are attached through IGrRtfDocumentEngineEvent_Event, which the class
		/// implements, and are linked to the IGrRtfDocumentEngineEvent source interface named on
		/// the class. They run when the engine raises its error event.
		/// </summary>
		public virtual extern event IGrRtfDocumentEngineEvent_RTFEngineErrorEventHandler RTFEngineError;
	}

}
