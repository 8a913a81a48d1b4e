/*
 * Declares the managed binding of a COM engine that builds an RTF document through one stateful
 * object. Its members open and close a document by path, and set font, paragraph, section, page
 * and document formatting. They also write text, tables, images, shapes, frames, fields, notes,
 * bookmarks and tables of contents, and fill the font, color, style, list and file tables. Most
 * setters and writers take no handle for their target, so they act on whatever the engine
 * currently holds open, and Start…/End… members bracket blocks such as headers, tables, frames and
 * style tables. None of the members sets PreserveSig, so a failing HRESULT reaches the caller as a
 * COMException, and most members also hand back a VARIANT result as object.
 */
namespace RTFENGINECOMLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// With ComImport the runtime supplies no body of its own: each call goes to the COM object
    /// through a runtime callable wrapper, and casting that object to this interface makes the
    /// runtime query it for the Guid given here, so changing the Guid breaks the cast. No
    /// InterfaceType attribute is given, so the interface counts as dual. Calls on a typed
    /// reference go through vtable slots in declaration order, so inserting, removing or reordering
    /// members shifts every later call onto the wrong slot. Late-bound calls use the DispId numbers
    /// instead, which is why those numbers need not follow the declaration order.
    /// </summary>
    [Guid("9BE86037-4619-4B46-8BD5-B359DD95CF74")]
    [ComImport]
    [TypeLibType(4160)]
    public interface IGrRtfDocumentEngine
    {
        /// <summary>
        /// Takes the path as a BSTR and the mode as an enum, followed by the same count-and-array
        /// pairs that CreateDefaultRTFHeader takes, with a bool choosing whether that header is
        /// built. Style and Lists are SAFEARRAYs of VT_RECORD whose element type is fixed by
        /// SafeArrayUserDefinedSubType, so their elements must be GrRTFEngineStyleSheet and
        /// GrRTFEngineListProperties values. LogFont and Color get the default marshaling for
        /// Array. Each count travels as its own short, and nothing in the signature ties it to the
        /// length of the array beside it.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object OpenDocument([In, MarshalAs(UnmanagedType.BStr)] string PathFile, [In] GrRtfEngineAccessModeConstants Mode, [In] int Language, [In] bool CreateDefaultRTFHeader, [In] short AdditionalFontCount, [In, Out] ref Array LogFont, [In] short AdditionalColorCount, [In, Out] ref Array Color, [In] short AdditionalStylesCount, [In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(GrRTFEngineStyleSheet))] ref Array Style, [In] short AdditionalListsCount, [In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(GrRTFEngineListProperties))] ref Array Lists);
        /// <summary>
        /// UpdateFields defaults to false. C# bakes default parameter values into each calling site
        /// when that site is compiled, so a change to a default here only reaches callers after
        /// they are rebuilt. This applies to every defaulted parameter in the interface.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object CloseDocument([In] bool UpdateFields = false);
        /// <summary>
        /// Takes no argument, so which destination it closes is decided by the engine's own state,
        /// not by anything the caller passes.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object EndDestination();
        /// <summary>
        /// The bool parameter named EndDestination is a separate value from the EndDestination
        /// method above and defaults to false. Text defaults to the literal string "0", not to null
        /// or an empty string, and it is passed as a BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(4)]
        object StartDestination([In, MarshalAs(UnmanagedType.BStr)] string Text = "0", [In] bool EndDestination = false);
        /// <summary>
        /// The font is chosen by name only. GetFontIndex and GetFont below read the current font
        /// back, one as a short index and one as a BSTR name, and both return their values directly
        /// instead of as a VARIANT.
        /// </summary>
        [DispId(5)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object SetFont([In, MarshalAs(UnmanagedType.BStr)] string FontName);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        short GetFontIndex();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetFont();
        /// <summary>
        /// The size is a short. GetFontSize reads it back as a plain short, with no VARIANT around
        /// it.
        /// </summary>
        [DispId(8)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetFontSize([In] short FontSize);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(9)]
        short GetFontSize();
        /// <summary>
        /// The color is a 32-bit unsigned value. ComAliasName only records that the type library
        /// calls this type stdole.OLE_COLOR, so the managed type stays uint and no conversion
        /// happens. GetFontColor returns the same kind of value.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(10)]
        object SetFontColor([In, ComAliasName("stdole.OLE_COLOR")] uint Color);
        [DispId(11)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        [MethodImpl(MethodImplOptions.InternalCall)]
        uint GetFontColor();
        /// <summary>
        /// Takes one enum value named FontAttributes, whereas SetFontProperty below takes one
        /// attribute plus an explicit bool, so only the singular form can turn an attribute off
        /// directly.
        /// </summary>
        [DispId(12)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetFontProperties([In] GrRtfEngineFontAttributesConstants FontAttributes);
        [DispId(13)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object SetFontProperty([In] GrRtfEngineFontAttributesConstants FontAttribute, [In] bool Value);
        /// <summary>
        /// ToggleFontProperties and ToggleFontProperty have identical managed signatures, and
        /// neither takes a bool. The current state of the engine therefore decides the outcome of
        /// each call.
        /// </summary>
        [DispId(14)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object ToggleFontProperties([In] GrRtfEngineFontAttributesConstants FontAttribute);
        [DispId(15)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object ToggleFontProperty([In] GrRtfEngineFontAttributesConstants FontAttribute);
        /// <summary>
        /// ResetFontProperties and ResetFontProperty mirror the plural and singular naming of the
        /// setters above, and each takes only the attribute value.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x10)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object ResetFontProperties([In] GrRtfEngineFontAttributesConstants FontAttributes);
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x11)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object ResetFontProperty([In] GrRtfEngineFontAttributesConstants FontAttribute);
        /// <summary>
        /// Returns int rather than GrRtfEngineFontAttributesConstants, so comparing the result with
        /// enum members needs an explicit cast on the caller's side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x12)]
        int GetFontProperties();
        /// <summary>
        /// The bool comes back from COM as a VARIANT_BOOL, the default interop form for bool in COM
        /// interfaces, and the runtime converts it to a .NET bool.
        /// </summary>
        [DispId(0x13)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool GetFontProperty([In] GrRtfEngineFontAttributesConstants FontAttribute);
        /// <summary>
        /// DispId(20) is decimal 20, which is 0x14, so it fits between 0x13 above and 0x15 below.
        /// Hex and decimal forms are mixed throughout the interface, but they form one numbering.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(20)]
        object SetBold([In] bool Bold);
        [DispId(0x15)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetUnderline([In] bool Underline);
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x16)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object SetItalic([In] bool Italic);
        /// <summary>
        /// GetBold, GetUnderline and GetItalic each return a plain bool with no VARIANT wrapper.
        /// They match the SetBold, SetUnderline and SetItalic setters just above.
        /// </summary>
        [DispId(0x17)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool GetBold();
        [DispId(0x18)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool GetUnderline();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x19)]
        bool GetItalic();
        /// <summary>
        /// Takes no argument and returns a VARIANT. It is the only font reset here that covers
        /// every property without the caller naming one.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x1a)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object ResetAllFontPropertiesToDefault();
        /// <summary>
        /// Every parameter has a default: FontName is "0", FontAttributes and FontSize are -1, and
        /// Color is uint.MaxValue, which has all 32 bits set. FontAttributes is an int here rather
        /// than the enum type, so a combined value can be passed without a cast.
        /// </summary>
        [DispId(0x1b)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object SetFontFormatD([In, MarshalAs(UnmanagedType.BStr)] string FontName = "0", [In] int FontAttributes = -1, [In] short FontSize = -1, [In, ComAliasName("stdole.OLE_COLOR")] uint Color = uint.MaxValue);
        /// <summary>
        /// The struct is passed by reference with both In and Out, so it is copied to the engine
        /// and copied back. Any field the engine changes shows up in the caller's variable after
        /// the call.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x1c)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object SetFontFormatS([In, ComAliasName("RTFENGINECOMLib.GrRTFEngineCharacterProperties"), Out] ref GrRTFEngineCharacterProperties CharacterProperties);
        /// <summary>
        /// The formatting comes back through the by-reference struct, not through the object
        /// result, so callers read the struct after the call.
        /// </summary>
        [DispId(0x1d)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object GetFontFormat([In, ComAliasName("RTFENGINECOMLib.GrRTFEngineCharacterProperties"), Out] ref GrRTFEngineCharacterProperties CharacterProperties);
        /// <summary>
        /// The Get counterpart below returns GrRtfEngineAlignTypeConstants directly instead of a
        /// VARIANT.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(30)]
        object SetParagraphAlignment([In] GrRtfEngineAlignTypeConstants Justify);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x1f)]
        GrRtfEngineAlignTypeConstants GetParagraphAlignment();
        /// <summary>
        /// All three indents default to -1.0. Callers that pass only LeftIndent therefore send -1.0
        /// for RightIndent and FirstLineIndent.
        /// </summary>
        [DispId(0x20)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetParagraphIndentation([In] double LeftIndent = -1.0, [In] double RightIndent = -1.0, [In] double FirstLineIndent = -1.0);
        /// <summary>
        /// The values come back through the three by-reference doubles. Because they are Optional
        /// with DefaultParameterValue(0.0), C# lets callers of a COM interface leave them out, in
        /// which case it passes a temporary set to 0.0 and throws away what the engine writes into
        /// it.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x21)]
        object GetParagraphIndentation([In, Out, Optional, DefaultParameterValue(0.0)] ref double LeftIndent, [In, Out, Optional, DefaultParameterValue(0.0)] ref double RightIndent, [In, Out, Optional, DefaultParameterValue(0.0)] ref double FirstLineIndent);
        /// <summary>
        /// Defaults: Texture None, both colors uint.MaxValue, ShadingPercent 0.
        /// SetParagraphShadingS below takes the same data as one tagGrRTFEngineTextureInfo struct
        /// passed by reference.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x22)]
        object SetParagraphShadingD([In] GrRtfEngineTextureTypeConstants Texture = GrRtfEngineTextureTypeConstants.gretxtcTextureType_None, [In, ComAliasName("stdole.OLE_COLOR")] uint Back = uint.MaxValue, [In, ComAliasName("stdole.OLE_COLOR")] uint Front = uint.MaxValue, [In] short ShadingPercent = 0);
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x23)]
        object SetParagraphShadingS([In, Out] ref tagGrRTFEngineTextureInfo TextureInfo);
        /// <summary>
        /// Returns only the texture enum. GetParagraphShading below fills the whole
        /// tagGrRTFEngineTextureInfo struct through its by-reference argument.
        /// </summary>
        [DispId(0x24)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        GrRtfEngineTextureTypeConstants GetParagraphTexture();
        [DispId(0x25)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object GetParagraphShading([In, Out] ref tagGrRTFEngineTextureInfo TextureInfo);
        /// <summary>
        /// The three spacings are shorts that default to -1, unlike the doubles used for
        /// indentation.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x26)]
        object SetParagraphSpacing([In] short SpacesBefore = -1, [In] short SpacesAfter = -1, [In] short SpacesBetweenLines = -1);
        /// <summary>
        /// Returns the spacings through Optional by-reference shorts whose DefaultParameterValue is
        /// (short)0. The cast makes the stored default a short, matching the parameter type.
        /// </summary>
        [DispId(0x27)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object GetParagraphSpacing([In, Out, Optional, DefaultParameterValue((short) 0)] ref short SpacesBefore, [In, Out, Optional, DefaultParameterValue((short) 0)] ref short SpacesAfter, [In, Out, Optional, DefaultParameterValue((short) 0)] ref short SpacesBetweenLines);
        /// <summary>
        /// TabCount is passed apart from the three arrays, so the caller keeps the count and the
        /// array lengths in step. Each array is [In, Out] by reference, so the engine may hand back
        /// a different array.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(40)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object SetParagraphTabs([In] short TabCount, [In, Out] ref Array TabPos, [In, Out] ref Array TabType, [In, Out] ref Array TabLeader);
        /// <summary>
        /// Sends a single GrRTFEngineTabInfo by reference, in and out. SetParagraphTabD below sends
        /// the same kind of data as separate arguments.
        /// </summary>
        [DispId(0x29)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object SetParagraphTabStruct([In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineTabInfo")] ref GrRTFEngineTabInfo TabInfo);
        /// <summary>
        /// TabPos is Optional without a DefaultParameterValue, so a C# caller that leaves it out
        /// passes default(double), which is 0.0. TabType defaults to Left and TabLeader to None.
        /// </summary>
        [DispId(0x2a)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object SetParagraphTabD([In, Optional] double TabPos, [In] GrRtfEngineTabTypeConstants TabType = GrRtfEngineTabTypeConstants.grettcTabType_Left, [In] GrRtfEngineTabLeaderConstants TabLeader = GrRtfEngineTabLeaderConstants.gretlcTabLeader_None);
        /// <summary>
        /// Fills the by-reference struct for the tab at the given short Index.
        /// GetParagraphTabsCount below gives the count that indexes are compared against.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x2b)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object GetParagraphTab([In] short Index, [In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineTabInfo")] ref GrRTFEngineTabInfo TabInfo);
        /// <summary>
        /// DispId 0x1af is 431, far outside the numbers around it. Its place in the vtable is still
        /// set by its position in this declaration, not by that number.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x1af)]
        short GetParagraphTabsCount();
        /// <summary>
        /// Takes no argument, so it clears the tabs of whatever paragraph state the engine
        /// currently holds.
        /// </summary>
        [DispId(0x2c)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object ResetParagraphTabs();
        /// <summary>
        /// Every argument has a default: all borders, single style, 0.50 pt width and color
        /// uint.MaxValue. A bare call therefore sets a full border.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x2d)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object SetParagraphBordersD([In] GrRtfEngineBorderTypeConstants Type = GrRtfEngineBorderTypeConstants.grebtcBorderType_All, [In] GrRtfEngineBorderStyleConstants Style = GrRtfEngineBorderStyleConstants.grebscBorderStyle_Single, [In] GrRtfEngineBorderWidthConstants Width = GrRtfEngineBorderWidthConstants.grebwcBorderWidth_050PT, [In, ComAliasName("stdole.OLE_COLOR")] uint Color = uint.MaxValue);
        /// <summary>
        /// Sends the border settings as one GrRTFEngineBorderInfo passed by reference, in and out.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x2e)]
        object SetParagraphBordersS([In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineBorderInfo")] ref GrRTFEngineBorderInfo BorderInfo);
        /// <summary>
        /// Unlike SetParagraphBordersD, the border type has no default here, so every call must
        /// name which border it sets.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x2f)]
        object SetParagraphBorder([In] GrRtfEngineBorderTypeConstants BorderType, [In] GrRtfEngineBorderStyleConstants BorderStyle = GrRtfEngineBorderStyleConstants.grebscBorderStyle_Single, [In] GrRtfEngineBorderWidthConstants BorderWidth = GrRtfEngineBorderWidthConstants.grebwcBorderWidth_050PT, [In, ComAliasName("stdole.OLE_COLOR")] uint Color = uint.MaxValue);
        /// <summary>
        /// There are two ways to read a border: GetParagraphBorderI picks it by a short index, and
        /// GetParagraphBorderT below picks it by border type. Both return it through the
        /// by-reference struct.
        /// </summary>
        [DispId(0x30)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object GetParagraphBorderI([In] short Index, [In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineBorderInfo")] ref GrRTFEngineBorderInfo BorderInfo);
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x31)]
        object GetParagraphBorderT([In] GrRtfEngineBorderTypeConstants Type, [In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineBorderInfo")] ref GrRTFEngineBorderInfo BorderInfo);
        /// <summary>
        /// Sets both flags in one call, with KeepLinesTogether defaulting to true and
        /// KeepWithNextParagraph to false. The two getters below read the flags back separately.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(50)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object SetParagraphLinesNoBreak([In] bool KeepLinesTogether = true, [In] bool KeepWithNextParagraph = false);
        [DispId(0x33)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool GetParagraphKeepLinesTogetherSpecs();
        [DispId(0x34)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool GetParagraphKeepWithNextSpecs();
        /// <summary>
        /// Takes no argument, so a single call can only switch this setting on.
        /// GetParagraphWidowOrphanControl below reads it as a bool.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x35)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object SetParagraphWidowOrphanControl();
        [DispId(0x36)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool GetParagraphWidowOrphanControl();
        /// <summary>
        /// The language is an int. GetParagraphLanguage below reads it back as an int.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x37)]
        object SetParagraphLanguage([In] int Language);
        [DispId(0x38)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetParagraphLanguage();
        /// <summary>
        /// Sends the whole paragraph formatting as one GrRTFEngineParagraphProperties passed by
        /// reference. GetParagraphFormat fills the same struct type, and
        /// ResetAllParagraphPropertiesToDefault takes no argument.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x39)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object SetParagraphFormat([In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineParagraphProperties")] ref GrRTFEngineParagraphProperties ParagraphProperties);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x3a)]
        object GetParagraphFormat([In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineParagraphProperties")] ref GrRTFEngineParagraphProperties ParagraphProperties);
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x3b)]
        object ResetAllParagraphPropertiesToDefault();
        /// <summary>
        /// The location defaults to all pages. Content written between this call and EndHeader goes
        /// wherever the engine's state places it, since neither call returns a handle.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(60)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object StartHeader([In] GrRtfEngineHeaderLocationConstants HeaderLocation = GrRtfEngineHeaderLocationConstants.grehlcHeader_AllPages);
        [DispId(0x3d)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object EndHeader();
        /// <summary>
        /// The counterpart of StartHeader, using the footer location enum, which also defaults to
        /// all pages. It is closed by EndFooter.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x3e)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object StartFooter([In] GrRtfEngineFooterLocationConstants FooterLocation = GrRtfEngineFooterLocationConstants.greflcFooter_AllPages);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x3f)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object EndFooter();
        /// <summary>
        /// Both parameters are Optional without defaults. An omitted location passes the enum's
        /// zero value, and an omitted Buffer passes a null string reference.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x40)]
        object SetHeader([Optional, In] GrRtfEngineHeaderLocationConstants HeaderLocation, [Optional, In, MarshalAs(UnmanagedType.BStr)] string Buffer);
        /// <summary>
        /// Mirrors SetHeader with the footer location enum: the same Optional rules apply to both
        /// arguments.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x41)]
        object SetFooter([Optional, In] GrRtfEngineFooterLocationConstants FooterLocation, [Optional, In, MarshalAs(UnmanagedType.BStr)] string Buffer);
        /// <summary>
        /// Spacing defaults to 1.25. It is a double, like the other lengths in this interface.
        /// </summary>
        [DispId(0x42)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object SetDefaultTabs([In] double Spacing = 1.25);
        /// <summary>
        /// Only Title is required. Subject, Author, Company, Category, Keywords and Comments each
        /// default to the string "0".
        /// </summary>
        [DispId(0x44)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object SetDocumentInfo([In, MarshalAs(UnmanagedType.BStr)] string Title, [In, MarshalAs(UnmanagedType.BStr)] string Subject = "0", [In, MarshalAs(UnmanagedType.BStr)] string Author = "0", [In, MarshalAs(UnmanagedType.BStr)] string Company = "0", [In, MarshalAs(UnmanagedType.BStr)] string Category = "0", [In, MarshalAs(UnmanagedType.BStr)] string Keywords = "0", [In, MarshalAs(UnmanagedType.BStr)] string Comments = "0");
        /// <summary>
        /// AddAllDefaultFonts is Optional without a DefaultParameterValue, so omitting it passes
        /// false. StartDocumentColorTable, by contrast, declares true as its default.
        /// </summary>
        [DispId(0x45)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object StartDocumentFontTable([Optional, In] bool AddAllDefaultFonts);
        /// <summary>
        /// The font is passed by reference as an object marshaled as a VARIANT
        /// (UnmanagedType.Struct on object), so the engine may replace the value the caller
        /// supplied.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(70)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object WriteFontToFontTableS([In, MarshalAs(UnmanagedType.Struct), Out] ref object LogFont);
        /// <summary>
        /// Takes the font as separate bytes and BSTRs instead of one VARIANT.
        /// StdPanoseFontSpecification defaults to "0".
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x47)]
        object WriteFontToFontTableD([In] byte PitchAndFamily, [In] byte CharSet, [In, MarshalAs(UnmanagedType.BStr)] string FontFaceName, [In, MarshalAs(UnmanagedType.BStr)] string StdPanoseFontSpecification = "0");
        [DispId(0x48)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object EndDocumentFontTable();
        /// <summary>
        /// AddAllDefaultColors defaults to true. WriteColorToColorTable and EndDocumentColorTable
        /// follow with the same uint color type used by SetFontColor.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x49)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object StartDocumentColorTable([In] bool AddAllDefaultColors = true);
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x4a)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object WriteColorToColorTable([In, ComAliasName("stdole.OLE_COLOR")] uint Color);
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x4b)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object EndDocumentColorTable();
        /// <summary>
        /// Beyond the default-style switch, it takes the same table-of-contents choices that
        /// WriteStylesForTOC takes, with TOC style from template, page numbers right-aligned and
        /// dot leaders as defaults.
        /// </summary>
        [DispId(0x4c)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object StartDocumentStylesTable([In] bool AddAllDefaultStyles = true, [In] bool NumberedHeadingStyles = false, [In] GrRtfEngineTableOfContentsConstants TOCStyle = GrRtfEngineTableOfContentsConstants.gretoccTOC_FromTemplate, [In] bool TOCRightAlignPageNumber = true, [In] GrRtfEngineTabLeaderConstants TOCTabLeaderType = GrRtfEngineTabLeaderConstants.gretlcTabLeader_Dots);
        /// <summary>
        /// Takes one GrRTFEngineStyleSheet by reference. Only In is declared, so no changes are
        /// copied back to the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x4d)]
        object WriteStyleToStylesTableS([In, ComAliasName("RTFENGINECOMLib.GrRTFEngineStyleSheet")] ref GrRTFEngineStyleSheet Style);
        /// <summary>
        /// DispId 0x88, which is 136, sits here next to 0x4d, so DispIds cannot be read as a slot
        /// order. The character and paragraph property structs are [In, Out] by reference, and both
        /// style names default to "0".
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x88)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteStyleToStylesTableD([In, MarshalAs(UnmanagedType.BStr)] string StyleName, [In] bool CharacterStyle, [In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineCharacterProperties")] ref GrRTFEngineCharacterProperties CharacterProperties, [In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineParagraphProperties")] ref GrRTFEngineParagraphProperties ParagraphProperties, [In, MarshalAs(UnmanagedType.BStr)] string BaseStyleName = "0", [In, MarshalAs(UnmanagedType.BStr)] string NextStyleName = "0", [In] bool AutoUpdateStyle = false, [In] bool HiddenStyle = false);
        /// <summary>
        /// Takes the same table-of-contents options as StartDocumentStylesTable, apart from the
        /// default-style switch, in a different order: TOCStyle first, then right-alignment, leader
        /// and heading numbering.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x4e)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object WriteStylesForTOC([In] GrRtfEngineTableOfContentsConstants TOCStyle, [In] bool RightAlignPageNumber = true, [In] GrRtfEngineTabLeaderConstants TabLeader = GrRtfEngineTabLeaderConstants.gretlcTabLeader_Dots, [In] bool NumberedHeadingStyles = false);
        [DispId(0x4f)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object EndDocumentStylesTable();
        /// <summary>
        /// Takes the same count-and-array parameters as the tail of OpenDocument, with the same
        /// VT_RECORD SAFEARRAY marshaling for Style and Lists.
        /// </summary>
        [DispId(80)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object CreateDefaultRTFHeader([In] short AdditionalFontCount, [In, Out] ref Array LogFont, [In] short AdditionalColorCount, [In, Out] ref Array Color, [In] short AdditionalStylesCount, [In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(GrRTFEngineStyleSheet))] ref Array Style, [In] short AdditionalListsCount, [In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(GrRTFEngineListProperties))] ref Array Lists);
        /// <summary>
        /// StyleName is Optional without a default, so omitting it passes null. OnlyNextParagraph
        /// defaults to false.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x51)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetStyle([In, Optional, MarshalAs(UnmanagedType.BStr)] string StyleName, [In] bool OnlyNextParagraph = false);
        /// <summary>
        /// ImageSizeType is Optional without a default and is followed by defaulted parameters.
        /// Omitting it passes the enum's zero value, while SizeX and SizeY default to -1.0,
        /// rotation to 0.0 and both scales to 100.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x5b)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object WriteImageC([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] GrRtfEngineImageFormatConstants ImageFormat, [In, Optional] GrRtfEngineImageSizeConstants ImageSizeType, [In] double SizeX = -1.0, [In] double SizeY = -1.0, [In] double RotateAngleDegrees = 0.0, [In] bool KeepProportions = true, [In] short ScaleX = 100, [In] short ScaleY = 100);
        /// <summary>
        /// Takes the size as one GrRTFEngineImageDimensions passed by reference, in and out. DispId
        /// 0x87 is 135, out of step with its neighbours.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x87)]
        object WriteImageS([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] GrRtfEngineImageFormatConstants ImageFormat, [In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineImageDimensions")] ref GrRTFEngineImageDimensions ImageDimensions, [In] double RotateAngleDegrees = 0.0);
        /// <summary>
        /// Style defaults to "0" and ReplaceFieldCodes to false. WriteTextS takes the same
        /// parameters but returns void.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x5c)]
        object WriteText([In, MarshalAs(UnmanagedType.BStr)] string Text, [In, MarshalAs(UnmanagedType.BStr)] string Style = "0", [In] bool ReplaceFieldCodes = false);
        /// <summary>
        /// Text is Optional without a default, so omitting it passes null. Style and
        /// ReplaceFieldCodes have the same defaults as in WriteText.
        /// </summary>
        [DispId(0x5d)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteParagraph([In, Optional, MarshalAs(UnmanagedType.BStr)] string Text, [In, MarshalAs(UnmanagedType.BStr)] string Style = "0", [In] bool ReplaceFieldCodes = false);
        /// <summary>
        /// Jumps is a short that defaults to 1, so a bare call writes one. WritePageJump below
        /// takes no argument.
        /// </summary>
        [DispId(0x5e)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteParagraphJump([In] short Jumps = 1);
        [DispId(0x5f)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WritePageJump();
        /// <summary>
        /// Both arguments are required here. StartPageNumber is a short, the same type used by
        /// SetDocumentStartPageNumber.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60)]
        object SetSectionFirstPageNumber([In] bool IsContinuous, [In] short StartPageNumber);
        [DispId(0x61)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetSectionWithTitlePage();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x62)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetSectionPageNumberFormat([In] GrRtfEnginePageNumberFormatConstants NumberFormat);
        /// <summary>
        /// Only the left-aligned string is required. The center and right strings default to "0".
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x66)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object SetSpecialHeader([In] GrRtfEnginePredefinedHeaderConstants Header, [In] GrRtfEngineHeaderLocationConstants HeaderLocation, [In, MarshalAs(UnmanagedType.BStr)] string LeftAlignedStr, [In, MarshalAs(UnmanagedType.BStr)] string CenterAlignedStr = "0", [In, MarshalAs(UnmanagedType.BStr)] string RightAlignedStr = "0");
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x67)]
        object SetSpecialFooter([In] GrRtfEnginePredefinedFooterConstants Footer, [In] GrRtfEngineFooterLocationConstants FooterLocation, [In, MarshalAs(UnmanagedType.BStr)] string LeftAlignedStr, [In, MarshalAs(UnmanagedType.BStr)] string CenterAlignedStr = "0", [In, MarshalAs(UnmanagedType.BStr)] string RightAlignedStr = "0");
        /// <summary>
        /// Unlike SetSpecialHeader, all three aligned strings are required. The same holds for
        /// SetSpecialFooter_BorderType and SetSpecialHeader_ProductType.
        /// </summary>
        [DispId(0x68)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetSpecialHeader_BorderType([In] GrRtfEngineHeaderLocationConstants HeaderLocation, [In, MarshalAs(UnmanagedType.BStr)] string LeftAlignedStr, [In, MarshalAs(UnmanagedType.BStr)] string CenterAlignedStr, [In, MarshalAs(UnmanagedType.BStr)] string RightAlignedStr);
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x69)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object SetSpecialFooter_BorderType([In] GrRtfEngineFooterLocationConstants FooterLocation, [In, MarshalAs(UnmanagedType.BStr)] string LeftAlignedStr, [In, MarshalAs(UnmanagedType.BStr)] string CenterAlignedStr, [In, MarshalAs(UnmanagedType.BStr)] string RightAlignedStr);
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6a)]
        object SetSpecialHeader_ProductType([In] GrRtfEngineHeaderLocationConstants HeaderLocation, [In, MarshalAs(UnmanagedType.BStr)] string LeftAlignedStr, [In, MarshalAs(UnmanagedType.BStr)] string CenterAlignedStr, [In, MarshalAs(UnmanagedType.BStr)] string RightAlignedStr);
        /// <summary>
        /// Sends the section properties as one struct passed by reference, in and out.
        /// GetSectionFormat below fills the same struct type.
        /// </summary>
        [DispId(0x6c)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object SetSectionFormatS([In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineSectionProperties")] ref GrRTFEngineSectionProperties SectionProperties);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x6d)]
        object GetSectionFormat([In, ComAliasName("RTFENGINECOMLib.GrRTFEngineSectionProperties"), Out] ref GrRTFEngineSectionProperties SectionProperties);
        /// <summary>
        /// DispId 110 is 0x6e, in sequence with its neighbours despite being written in decimal.
        /// </summary>
        [DispId(110)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object SetDocumentWithFacingPages();
        /// <summary>
        /// StartBookmark and EndBookmark each take the bookmark name, so the two calls are matched
        /// by name rather than by any returned handle. WriteBookmarkOnline takes a name and its
        /// text in one call.
        /// </summary>
        [DispId(0x70)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object StartBookmark([In, MarshalAs(UnmanagedType.BStr)] string BookMarkName);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x71)]
        object EndBookmark([In, MarshalAs(UnmanagedType.BStr)] string BookMarkName);
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x72)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object WriteBookmarkOnline([In, MarshalAs(UnmanagedType.BStr)] string BookMarkName, [In, MarshalAs(UnmanagedType.BStr)] string Text);
        /// <summary>
        /// Both note writers default the position to the enum's Default member.
        /// SetDocumentNotesPositions sets document-wide positions instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x73)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteFootnote([In, MarshalAs(UnmanagedType.BStr)] string TextNote, [In] GrRtfEngineNotePositionConstants NotePosition = GrRtfEngineNotePositionConstants.grenpcNotePosition_Default);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x74)]
        object WriteEndnote([In, MarshalAs(UnmanagedType.BStr)] string TextNote, [In] GrRtfEngineNotePositionConstants NotePosition = GrRtfEngineNotePositionConstants.grenpcNotePosition_Default);
        /// <summary>
        /// AdditionalInfo and InitialInfo both default to "0". The MethodImpl and DispId attributes
        /// share one bracket here, which is equivalent to listing them separately.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x75), MethodImpl(MethodImplOptions.InternalCall)]
        object WriteField([In] GrRtfEngineFieldTypeConstants FieldType, [In, MarshalAs(UnmanagedType.BStr)] string AdditionalInfo = "0", [In, MarshalAs(UnmanagedType.BStr)] string InitialInfo = "0");
        /// <summary>
        /// Returns a double directly instead of a VARIANT, and takes only the text, so any font it
        /// uses comes from the engine's current state.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x76)]
        double GetTextWidth([In, MarshalAs(UnmanagedType.BStr)] string Text);
        /// <summary>
        /// Prefix and Suffix default to "0", and HasTotalNumberOfPages to true.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x77)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteFormattedPageNumber([In, MarshalAs(UnmanagedType.BStr)] string Prefix = "0", [In, MarshalAs(UnmanagedType.BStr)] string Suffix = "0", [In] bool HasTotalNumberOfPages = true);
        /// <summary>
        /// Rows and Columns are shorts. Widths is an array whose meaning depends on WidthType. The
        /// table opened here is addressed by row and column in the calls below and closed by
        /// EndTableDirectAccess.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x7c)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object StartTableDirectAccess([In] short Rows, [In] short Columns, [In] GrRtfEngineWidthConstants WidthType, [In, Out] ref Array Widths, [In] bool NumericData);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x7d)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetTableTitleRow([In] short RowIndex, [In] bool Title = true);
        /// <summary>
        /// Takes a start cell and an end cell as four shorts. SetTableRangeShading, WriteTableRange
        /// and the range style setters use the same order: start row, start column, end row, end
        /// column.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x7e)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetTableMergedCells([In] short StartRow, [In] short StartColumn, [In] short EndRow, [In] short EndColumn);
        /// <summary>
        /// Selects one cell by row and column, and UnselectCellInTable takes no argument. Neither
        /// returns a handle, so the selection lives in the engine.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x7f)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SelectCellInTable([In] short Row, [In] short Column);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x80)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetTableExplodeCells([In] short Row, [In] short Column);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x81)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteTableCellVertical([In] short Row, [In] short Column, [In, MarshalAs(UnmanagedType.BStr)] string CellContent, [In] bool DownToUp = true);
        /// <summary>
        /// CharFormat is an int defaulting to -1 and Inclusive defaults to false. The remaining
        /// defaults are single border, all borders, left alignment and top vertical alignment.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(130)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetTableCellStyleD([In] short Row, [In] short Column, [In] GrRtfEngineBorderStyleConstants BorderStyle = GrRtfEngineBorderStyleConstants.grebscBorderStyle_Single, [In] GrRtfEngineBorderTypeConstants Borders = GrRtfEngineBorderTypeConstants.grebtcBorderType_All, [In] GrRtfEngineAlignTypeConstants AlignStyle = GrRtfEngineAlignTypeConstants.greatcAlignType_Left, [In] int CharFormat = -1, [In] GrRtfEngineCellVertTextAlignConstants VertTextAlign = GrRtfEngineCellVertTextAlignConstants.grecvtacCellVertTextAlign_TopAligned, [In] bool Inclusive = false);
        /// <summary>
        /// Shading defaults match SetParagraphShadingD: Texture None, colors uint.MaxValue and
        /// percent 0. They are applied to the cell named by Row and Column.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x83)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetTableCellShading([In] short Row, [In] short Column, [In] GrRtfEngineTextureTypeConstants Texture = GrRtfEngineTextureTypeConstants.gretxtcTextureType_None, [In, ComAliasName("stdole.OLE_COLOR")] uint Back = uint.MaxValue, [In, ComAliasName("stdole.OLE_COLOR")] uint Front = uint.MaxValue, [In] short ShadingPercent = 0);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x84)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetTableRangeShading([In] short StartRow, [In] short StartColumn, [In] short EndRow, [In] short EndColumn, [In] GrRtfEngineTextureTypeConstants Texture = GrRtfEngineTextureTypeConstants.gretxtcTextureType_None, [In, ComAliasName("stdole.OLE_COLOR")] uint Back = uint.MaxValue, [In, ComAliasName("stdole.OLE_COLOR")] uint Front = uint.MaxValue, [In] short ShadingPercent = 0);
        /// <summary>
        /// Writes text into one cell, whereas WriteTableRange below takes the four range bounds
        /// with a single CellsText string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x85)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteTableCell([In] short Row, [In] short Column, [In, MarshalAs(UnmanagedType.BStr)] string Text);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x86)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteTableRange([In] short StartRow, [In] short StartColumn, [In] short EndRow, [In] short EndColumn, [In, MarshalAs(UnmanagedType.BStr)] string CellsText);
        /// <summary>
        /// ColumnCount is passed apart from the Sizes and Spaces arrays, and DefaultColumnSpace is
        /// a double.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x89)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetSectionColumnsFormat([In] short ColumnCount, [In] bool VerticalLine, [In] double DefaultColumnSpace, [In, Out] ref Array Sizes, [In, Out] ref Array Spaces);
        /// <summary>
        /// 1.2699999809265137 is the single-precision value nearest 1.27, widened to double, so the
        /// default is stored as that exact double. HasTitlePage and Landscape both default to true.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x8a)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetSectionFormatD([In] GrRtfEngineSectionBreakTypeConstants SectBreak = GrRtfEngineSectionBreakTypeConstants.gresbtcSectionBreak_None, [In] double HeaderPosition = 1.2699999809265137, [In] double FooterPosition = 1.2699999809265137, [In] GrRtfEnginePageNumberFormatConstants PageNoFormat = GrRtfEnginePageNumberFormatConstants.grepnfcPageNumberFormat_Decimal, [In] short StartPageNumber = 1, [In] bool ContinousNumbering = true, [In] bool HasTitlePage = true, [In] bool Landscape = true);
        /// <summary>
        /// Paper and margins travel as two structs passed by reference, in and out. SetPaperD below
        /// takes the paper as an enum plus explicit width and height with the same margin struct.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x8b)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetPaperS([In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEnginePaperInfo")] ref GrRTFEnginePaperInfo PaperInfo, [In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineMarginInfo")] ref GrRTFEngineMarginInfo MarginInfo);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(140)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetPaperD([In] GrRtfEnginePaperSizeConstants PaperSize, [In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineMarginInfo")] ref GrRTFEngineMarginInfo MarginInfo, [In] double PaperWidth, [In] double PaperHeight);
        /// <summary>
        /// Takes no argument, like SetDocumentWithFacingPages. SetDocumentFormatD and
        /// SetDocumentFormatDD take landscape as an explicit bool instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x8d)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetDocumentInLandscapeFormat();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x8e)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetDocumentStartPageNumber([In] short StartPageNumber = 1);
        /// <summary>
        /// The default language is an int, the same type used by SetParagraphLanguage.
        /// GetDocumentDefaultLanguage below reads it back.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x8f)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetDocumentDefaultLanguage([In] int Language);
        [DispId(0x90), MethodImpl(MethodImplOptions.InternalCall)]
        int GetDocumentDefaultLanguage();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x91)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetDocumentWidowOrphanControl();
        [DispId(0x92), MethodImpl(MethodImplOptions.InternalCall)]
        bool GetDocumentWidowOrphanControl();
        /// <summary>
        /// Both positions default to the enum's Bottom member. Each one is read back by its own
        /// getter below.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x93)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetDocumentNotesPositions([In] GrRtfEngineNotePositionConstants FootnotesPosition = GrRtfEngineNotePositionConstants.grenpcNotePosition_Bottom, [In] GrRtfEngineNotePositionConstants EndnotesPosition = GrRtfEngineNotePositionConstants.grenpcNotePosition_Bottom);
        [DispId(0x94), MethodImpl(MethodImplOptions.InternalCall)]
        GrRtfEngineNotePositionConstants GetDocumentFootnotesPosition();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x95)]
        GrRtfEngineNotePositionConstants GetDocumentEndnotesPosition();
        /// <summary>
        /// HyphenationHotZone defaults to 0.75. GetDocumentHyphenationHotZone returns the same
        /// double.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(150)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetDocumentHyphenationHotZone([In] double HyphenationHotZone = 0.75);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x97)]
        double GetDocumentHyphenationHotZone();
        /// <summary>
        /// Takes the same border defaults as SetParagraphBordersD, plus three page-border flags
        /// that default to true.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x98)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetDocumentBordersD([In] GrRtfEngineBorderTypeConstants Type = GrRtfEngineBorderTypeConstants.grebtcBorderType_All, [In] bool AlignPageAndPrgraphBrdrs = true, [In] bool PageBorderSurroundHeader = true, [In] bool PageBorderSurroundFooter = true, [In] GrRtfEngineBorderStyleConstants Style = GrRtfEngineBorderStyleConstants.grebscBorderStyle_Single, [In] GrRtfEngineBorderWidthConstants Width = GrRtfEngineBorderWidthConstants.grebwcBorderWidth_050PT, [In, ComAliasName("stdole.OLE_COLOR")] uint Color = uint.MaxValue);
        /// <summary>
        /// Takes the border as a GrRTFEngineBorderInfo passed by reference, with the same three
        /// flags defaulting to true.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x99)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetDocumentBordersS([In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineBorderInfo")] ref GrRTFEngineBorderInfo BorderInfo, [In] bool AlignPageAndPrgraphBrdrs = true, [In] bool PageBorderSurroundHeader = true, [In] bool PageBorderSurroundFooter = true);
        /// <summary>
        /// Sends every document setting as one GrRTFEngineDocumentProperties passed by reference.
        /// SetDocumentFormatD spreads the same settings over fifteen parameters.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x9a)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetDocumentFormatS([In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineDocumentProperties")] ref GrRTFEngineDocumentProperties DocumentProperties);
        /// <summary>
        /// Nothing here has a default, so every argument must be supplied. Paper, margins and
        /// border travel as structs passed by reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x9b)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetDocumentFormatD([In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEnginePaperInfo")] ref GrRTFEnginePaperInfo PaperInfo, [In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineMarginInfo")] ref GrRTFEngineMarginInfo MarginInfo, [In] short StartPageNumber, [In] bool FacingPages, [In] bool Landscape, [In] double DefaultTabSpacing, [In] int Language, [In] bool EnableWidowOrphanControl, [In] GrRtfEngineNotePositionConstants FootnotesPosition, [In] GrRtfEngineNotePositionConstants EndnotePositions, [In] double HyphenationHotZone, [In] bool AlignPageAndParagraphBorders, [In] bool PageBorderSurroundHeader, [In] bool PageBorderSurroundFooter, [In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineBorderInfo")] ref GrRTFEngineBorderInfo BorderInfo);
        /// <summary>
        /// TableFollow defaults to false. WriteSectionJump below defaults its jump type to the page
        /// jump member.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x9c)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteSectionColumnJump([In] bool TableFollow = false);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x9d)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteSectionJump([In] GrRtfEngineSectionJumpConstants Type = GrRtfEngineSectionJumpConstants.gresjcSectionJump_PageJump);
        /// <summary>
        /// IncludePageNumber gets its default of true through DefaultParameterValue with Optional.
        /// BookmarkRange is Optional without a default, so omitting it passes null, unlike
        /// WriteTOCSLF, where it defaults to "0".
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x9e)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteTOCLD([In] short LevelDepth, [DefaultParameterValue(true), Optional, In] bool IncludePageNumber, [In, Optional, MarshalAs(UnmanagedType.BStr)] string BookmarkRange);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x9f)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteTOCSLF([In, MarshalAs(UnmanagedType.BStr)] string StyleLookedFor, [In] short TOCLevel = 1, [In] bool IncludePageNumber = true, [In, MarshalAs(UnmanagedType.BStr)] string BookmarkRange = "0");
        /// <summary>
        /// LevelCount is passed apart from the TOCLevels and StylesLookedFor arrays.
        /// IncludePageNumber defaults to true and BookmarkRange to "0".
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(160)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteTOCLC([In] short LevelCount, [In, Out] ref Array TOCLevels, [In, Out] ref Array StylesLookedFor, [In] bool IncludePageNumber = true, [In, MarshalAs(UnmanagedType.BStr)] string BookmarkRange = "0");
        /// <summary>
        /// AddAllDefaultLists defaults to true. Lists are added between this call and
        /// EndDocumentListTable, by struct or by separate arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xa1)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object StartDocumentListTable([In] bool AddAllDefaultLists = true);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xa2)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteListToListTableS([In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineListProperties")] ref GrRTFEngineListProperties ListProperties);
        /// <summary>
        /// NumberOfLevels is passed apart from the ListNumberingType array. Justify, separator,
        /// bullet type and Suffix are all required.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xa3)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteListToListTableD([In, MarshalAs(UnmanagedType.BStr)] string ListName, [In] short NumberOfLevels, [In, Out] ref Array ListNumberingType, [In] GrRtfEngineListJustifyConstants Justify, [In] GrRtfEngineListSeparatorConstants ListSeparator, [In] GrRtfEngineBulletTypeConstants BulletType, [In, MarshalAs(UnmanagedType.BStr)] string Suffix);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xa4)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object EndDocumentListTable();
        /// <summary>
        /// Every argument has a default: A4 paper, width and height 0.0, margins 2.5, and header
        /// and footer margins 1.25. A bare call therefore sets all nine values.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xa5)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetPaperAndDocumentMargin([In] GrRtfEnginePaperSizeConstants PaperSize = GrRtfEnginePaperSizeConstants.grepscPaperSize_A4, [In] double PaperWidth = 0.0, [In] double PaperHeight = 0.0, [In] double LeftMargin = 2.5, [In] double RightMargin = 2.5, [In] double TopMargin = 2.5, [In] double BottomMargin = 2.5, [In] double HeaderMargin = 1.25, [In] double FooterMargin = 1.25);
        /// <summary>
        /// The same settings as SetDocumentFormatD, but with paper size, width, height and the six
        /// margins given as separate doubles instead of paper and margin structs.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xa6)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetDocumentFormatDD([In] GrRtfEnginePaperSizeConstants PaperSize, [In] double PaperWidth, [In] double PaperHeight, [In] double LeftMargin, [In] double RightMargin, [In] double TopMargin, [In] double BottomMargin, [In] double HeaderMargin, [In] double FooterMargin, [In] short StartPageNumber, [In] bool FacingPages, [In] bool Landscape, [In] double DefaultTabSpacing, [In] int Language, [In] bool EnableWidowOrphanControl, [In] GrRtfEngineNotePositionConstants FootnotesPosition, [In] GrRtfEngineNotePositionConstants EndnotePositions, [In] double HyphenationHotZone, [In] bool AlignPageAndParagraphBorders, [In] bool PageBorderSurroundHeader, [In] bool PageBorderSurroundFooter, [In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineBorderInfo")] ref GrRTFEngineBorderInfo BorderInfo);
        /// <summary>
        /// DispIds 0x79 and 0x7a are declared here, well after higher numbers, so the DispId gives
        /// no clue to the slot. Each call passes one row's cells as an array.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x79)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteDefinitionsTableRow([In, Out] ref Array RowCells);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x7a)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object EndDefinitionsTable();
        /// <summary>
        /// Each column attribute arrives as its own array next to Contents, with ColumnsCount
        /// passed separately as a short.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xa9)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteTableOnlineSD([In] short ColumnsCount, [In, Out] ref Array Contents, [In] GrRtfEngineWidthConstants WidthType, [In, Out] ref Array Widths, [In, Out] ref Array BorderStyles, [In, Out] ref Array Borders, [In, Out] ref Array AlignStyle, [In, Out] ref Array FontAttributes);
        /// <summary>
        /// Adds table-wide border style and border type, and a TextureInfo array marshaled as
        /// VT_RECORD elements of tagGrRTFEngineTextureInfo.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(170)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteTableOnlineD([In] short ColumnsCount, [In, Out] ref Array Contents, [In] GrRtfEngineWidthConstants WidthType, [In, Out] ref Array Widths, [In] GrRtfEngineBorderStyleConstants TableBorderStyles, [In] GrRtfEngineBorderTypeConstants TableBorders, [In, Out] ref Array BorderStyles, [In, Out] ref Array Borders, [In, Out] ref Array AlignStyle, [In, Out] ref Array FontAttributes, [In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(tagGrRTFEngineTextureInfo))] ref Array TextureInfo);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xab)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteTableOnlineS([In] short ColumnsCount, [In, Out] ref Array Contents, [In] GrRtfEngineWidthConstants WidthType, [In, Out] ref Array Widths, [In, Out] ref Array Styles);
        /// <summary>
        /// Takes separate counts for title columns and content columns, each with its own width and
        /// style arrays.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xac)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object StartDefinitionsTable([In] short TitleColumnCount, [In, Out] ref Array TitlesWidths, [In, Out] ref Array Titles, [In, Out] ref Array TitleStyles, [In] short ContentsColCount, [In, Out] ref Array ContentsWidths, [In, Out] ref Array ContentsStyles);
        /// <summary>
        /// NumericData defaults to true, as it does not in StartTableDirectAccess, where it must be
        /// given. The table is closed by EndTable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xad)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object StartTable([In] short ColumnsCount, [In] GrRtfEngineWidthConstants WidthType, [In, Out] ref Array Widths, [In] bool NumericData = true);
        /// <summary>
        /// FirstReusedColumn defaults to 2. The VirtualSeparator literal "\\\\par " stands for two
        /// backslash characters followed by par and a space.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xae)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetTableVirtualColumns([In] short ColumnsDisplayed, [In] short FirstReusedColumn = 2, [In] GrRtfEngineRowSeparatorConstants RowSeparator = GrRtfEngineRowSeparatorConstants.grerscRowSeparator_Border, [In, MarshalAs(UnmanagedType.BStr)] string VirtualSeparator = "\\\\par ");
        /// <summary>
        /// SetTableDataFormatS takes one Styles array, SetTableDataFormatSD takes four per-column
        /// attribute arrays, and SetTableDataFormatD sets one column by number.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xaf)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetTableDataFormatS([In, Out] ref Array Styles);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xb0)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetTableDataFormatSD([In, Out] ref Array BorderStyles, [In, Out] ref Array Borders, [In, Out] ref Array AlignStyles, [In, Out] ref Array FontAttributes);
        /// <summary>
        /// FontAttributes is an int defaulting to -1 and Inclusive defaults to false. The other
        /// defaults match SetTableCellStyleD.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xb1)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetTableDataFormatD([In] short ColumnNo, [In] GrRtfEngineBorderStyleConstants BorderStyle = GrRtfEngineBorderStyleConstants.grebscBorderStyle_Single, [In] GrRtfEngineBorderTypeConstants Borders = GrRtfEngineBorderTypeConstants.grebtcBorderType_All, [In] GrRtfEngineAlignTypeConstants AlignStyle = GrRtfEngineAlignTypeConstants.greatcAlignType_Left, [In] int FontAttributes = -1, [In] bool Inclusive = false);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xb2)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object EndTable();
        /// <summary>
        /// The TextureInfo array must hold tagGrRTFEngineTextureInfo values because of its
        /// VT_RECORD marshaling. WriteTableLineD has exactly the same parameters.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xb3)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteTableLine([In, Out] ref Array Cells, [In, Out] ref Array BorderStyles, [In, Out] ref Array Borders, [In, Out] ref Array AlignStyle, [In, Out] ref Array FontAttributes, [In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(tagGrRTFEngineTextureInfo))] ref Array TextureInfo);
        /// <summary>
        /// TitleColumnsCount is passed apart from the Titles, StartColumn and EndColumn arrays.
        /// RepeatOnNewPage defaults to true.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(180)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteTableTitle([In] short TitleColumnsCount, [In, Out] ref Array Titles, [In, MarshalAs(UnmanagedType.BStr)] string Style, [In, Out] ref Array StartColumn, [In, Out] ref Array EndColumn, [In] bool RepeatOnNewPage = true);
        /// <summary>
        /// Both indents default to 0.0, so a bare call sets each of them to zero.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xb5)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetParagraphHanging([In] double HangingIndent = 0.0, [In] double LeftIndent = 0.0);
        /// <summary>
        /// ExcludeData defaults to false. The footer location is required.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xb6)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetSpecialFooter_FileInfo([In] GrRtfEngineFooterLocationConstants FooterLocation, [In] bool ExcludeData = false);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xb7)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object UnselectCellInTable();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xb8)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object EndTableDirectAccess();
        /// <summary>
        /// Sends section properties by reference together with the Sizes and Spaces arrays that
        /// SetSectionColumnsFormat also takes.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xb9)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteColumnsFormat([In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineSectionProperties")] ref GrRTFEngineSectionProperties SectionProperties, [In, Out] ref Array Sizes, [In, Out] ref Array Spaces);
        /// <summary>
        /// Resets one column by its short number. ResetTableAllColumnBorders below takes no
        /// argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xbb)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object ResetTableColumnBorders([In] short ColumnNo);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xbc)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object ResetTableAllColumnBorders();
        /// <summary>
        /// Same defaults as SetTableCellStyleD, applied across a start-to-end range.
        /// SetTableRangeStyleS takes a single Styles string instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xbd)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetTableRangeStyleD([In] short StartRow, [In] short StartColumn, [In] short EndRow, [In] short EndColumn, [In] GrRtfEngineBorderStyleConstants BorderStyle = GrRtfEngineBorderStyleConstants.grebscBorderStyle_Single, [In] GrRtfEngineBorderTypeConstants Borders = GrRtfEngineBorderTypeConstants.grebtcBorderType_All, [In] GrRtfEngineAlignTypeConstants AlignStyle = GrRtfEngineAlignTypeConstants.greatcAlignType_Left, [In] int CharFormat = -1, [In] GrRtfEngineCellVertTextAlignConstants VertTextAlign = GrRtfEngineCellVertTextAlignConstants.grecvtacCellVertTextAlign_TopAligned, [In] bool Inclusive = false);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(190)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetTableRangeStyleS([In] short StartRow, [In] short StartColumn, [In] short EndRow, [In] short EndColumn, [In, MarshalAs(UnmanagedType.BStr)] string Styles);
        /// <summary>
        /// NumberOfProperties is passed apart from the ShapeProperties array, which is marshaled as
        /// VT_RECORD elements of GrRTFEngineShapeProperties. The text and its style are both
        /// required.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xbf)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteShape([In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineShapePosition")] ref GrRTFEngineShapePosition ShapePosition, [In] short NumberOfProperties, [In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(GrRTFEngineShapeProperties))] ref Array ShapeProperties, [In] GrRtfEngineShapeWrapingStyleConstants WrappingStyle, [In, MarshalAs(UnmanagedType.BStr)] string TextInShape, [In, MarshalAs(UnmanagedType.BStr)] string TextStyle);
        /// <summary>
        /// Takes the same position and property inputs as WriteShape, with the wrapping style
        /// defaulting to the None member. The content comes from later calls until EndShape.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xc0)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object StartShape([In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineShapePosition")] ref GrRTFEngineShapePosition ShapePosition, [In] short NumberOfProperties, [In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(GrRTFEngineShapeProperties))] ref Array ShapeProperties, [In] GrRtfEngineShapeWrapingStyleConstants WrappingStyle = GrRtfEngineShapeWrapingStyleConstants.greswscShapeWraptingStyle_None);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xc1)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object EndShape();
        /// <summary>
        /// Position and size are four doubles in the order Top, Left, Width, Height, followed by
        /// the text and its style. Wrapping and origins default to None, column and paragraph.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xc2)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteFrame([In] double Top, [In] double Left, [In] double Width, [In] double Height, [In, MarshalAs(UnmanagedType.BStr)] string TextInFrame, [In, MarshalAs(UnmanagedType.BStr)] string TextStyle, [In] GrRtfEngineShapeWrapingStyleConstants WrappingStyle = GrRtfEngineShapeWrapingStyleConstants.greswscShapeWraptingStyle_None, [In] GrRtfEngineShapeHorizontalOriginConstants HorizontalOrigin = GrRtfEngineShapeHorizontalOriginConstants.greshocShapeHorizontalOrigin_FromColumn, [In, ComAliasName("RTFENGINECOMLib.GrRtfEngineShapeVeritcalOriginConstants")] GrRtfEngineShapeVeritcalOriginConstants VerticalOrigin = GrRtfEngineShapeVeritcalOriginConstants.gresvocShapeVerticalOrigin_FromParagraph);
        /// <summary>
        /// Same geometry and defaults as WriteFrame, but without the text. EndFrame closes the
        /// frame it opens.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xc3)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object StartFrame([In] double Top, [In] double Left, [In] double Width, [In] double Height, [In] GrRtfEngineShapeWrapingStyleConstants WrappingStyle = GrRtfEngineShapeWrapingStyleConstants.greswscShapeWraptingStyle_None, [In] GrRtfEngineShapeHorizontalOriginConstants HorizontalOrigin = GrRtfEngineShapeHorizontalOriginConstants.greshocShapeHorizontalOrigin_FromColumn, [In, ComAliasName("RTFENGINECOMLib.GrRtfEngineShapeVeritcalOriginConstants")] GrRtfEngineShapeVeritcalOriginConstants VerticalOrigin = GrRtfEngineShapeVeritcalOriginConstants.gresvocShapeVerticalOrigin_FromParagraph);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xc4)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object EndFrame();
        /// <summary>
        /// Unlike WriteShape, the extra shape properties arrive as a single struct passed by
        /// reference, with AdditionalPropertiesCount as a separate short.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xc5)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteImageInPictureFrame([In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineShapePosition")] ref GrRTFEngineShapePosition ShapePosition, [In, MarshalAs(UnmanagedType.BStr)] string ImageFileName, [In] GrRtfEngineImageFormatConstants ImageFormat, [In] GrRtfEngineShapeWrapingStyleConstants WrappingStyle, [In] short AdditionalPropertiesCount, [In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineShapeProperties")] ref GrRTFEngineShapeProperties AdditionalShapeProperties);
        /// <summary>
        /// Takes the same position and extra-property form as WriteImageInPictureFrame, minus the
        /// image file. EndPictureFrame follows.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xc6)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object StartPictureFrame([In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineShapePosition")] ref GrRTFEngineShapePosition ShapePosition, [In] GrRtfEngineShapeWrapingStyleConstants WrappingStyle, [In] short AdditionalPropertiesCount, [In, Out, ComAliasName("RTFENGINECOMLib.GrRTFEngineShapeProperties")] ref GrRTFEngineShapeProperties AdditionalShapeProperties);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xc7)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object EndPictureFrame();
        /// <summary>
        /// The image format defaults to BMP, as in SetCompanyLogo.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(200)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WritePageBackground([In, MarshalAs(UnmanagedType.BStr)] string ImageFileName, [In] GrRtfEngineImageFormatConstants ImageFormat = GrRtfEngineImageFormatConstants.greimfcImageFormat_BMP);
        /// <summary>
        /// Name is required. Address, Phone, Fax and EMail default to "0", while URL defaults to an
        /// empty string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xc9)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetCompanyInfo([In, MarshalAs(UnmanagedType.BStr)] string Name, [In, MarshalAs(UnmanagedType.BStr)] string Address = "0", [In, MarshalAs(UnmanagedType.BStr)] string Phone = "0", [In, MarshalAs(UnmanagedType.BStr)] string Fax = "0", [In, MarshalAs(UnmanagedType.BStr)] string EMail = "0", [In, MarshalAs(UnmanagedType.BStr)] string URL = "");
        /// <summary>
        /// FileName is an Optional string passed by reference as a BSTR, so the engine may hand
        /// back a different string in the caller's variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xca)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetCompanyLogo([In, Out, Optional, MarshalAs(UnmanagedType.BStr)] ref string FileName, [In] GrRtfEngineImageFormatConstants ImageFormat = GrRtfEngineImageFormatConstants.greimfcImageFormat_BMP);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xcb)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetCurrentTitle([In, MarshalAs(UnmanagedType.BStr)] string Title);
        /// <summary>
        /// ReferencesCount is passed apart from the ReferencesSize and References arrays.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xcc)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetStudyInfo([In, MarshalAs(UnmanagedType.BStr)] string Name, [In] short ReferencesCount, [In, Out] ref Array ReferencesSize, [In, Out] ref Array References);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xcd)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetHeaderPageNoBreak([In] bool NoBreak = true);
        /// <summary>
        /// WriteHeaderPage1 takes nothing, WriteHeaderPage2 takes one int, and WriteHeaderPage
        /// takes a short count with an array of parts and jumps.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xce)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteHeaderPage1();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xcf)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteHeaderPage2([In] int Parts);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xd0)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteHeaderPage([In] short PartsAndJumpsCount, [In, Out] ref Array PartsAndJumps);
        /// <summary>
        /// GetCurrentColumn and GetCurrentSection both return plain shorts read from the engine's
        /// current position.
        /// </summary>
        [DispId(0xd1), MethodImpl(MethodImplOptions.InternalCall)]
        short GetCurrentColumn();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(210)]
        short GetCurrentSection();
        /// <summary>
        /// The date and time travel as a BSTR. WriteHeaderPage_DateTime takes no argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xd3)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetDocumentDateTime([In, MarshalAs(UnmanagedType.BStr)] string DateTime);
        /// <summary>
        /// The WriteHeaderPage_ members that follow take no arguments. Their content comes from
        /// what the matching setters, such as SetStudyInfo, SetCompanyInfo, SetRevisionsInfo and
        /// SetRemarksInfo, stored in the engine.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xd4)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteHeaderPage_StudyInfo();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xd5)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteHeaderPage_CompanyInfo();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xd6)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteHeaderPage_Title();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xd7)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteHeaderPage_DateTime();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xd8)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteHeaderPage_Revisions();
        /// <summary>
        /// ColumnsCount is passed apart from the ColumnsTitles and RevisionsWidth arrays, and
        /// RowsCount is a separate short.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xda)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetRevisionsInfo([In] short ColumnsCount, [In, Out] ref Array ColumnsTitles, [In, Out] ref Array RevisionsWidth, [In] short RowsCount);
        /// <summary>
        /// SetParagraphListI picks the list by short index, defaulting to -1, and SetParagraphListN
        /// picks it by name. Both default the indents to 0.0 and the level to Level1.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xdb)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetParagraphListI([In] short ListIndex = -1, [In] double HangingIndent = 0.0, [In] double LeftIndent = 0.0, [In] GrRtfEngineListLevelConstants OutlineLevel = GrRtfEngineListLevelConstants.grellcListLevel_Level1);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(220)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetParagraphListN([In, MarshalAs(UnmanagedType.BStr)] string ListName, [In] double HangingIndent = 0.0, [In] double LeftIndent = 0.0, [In] GrRtfEngineListLevelConstants OutlineLevel = GrRtfEngineListLevelConstants.grellcListLevel_Level1);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xde)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetTableCellStyleS([In] short Row, [In] short Column, [In, MarshalAs(UnmanagedType.BStr)] string Styles);
        /// <summary>
        /// The three titles are required. UserBMP defaults to "0".
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xdf)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetSpecialHeader_ProductTypeTable([In] GrRtfEngineHeaderLocationConstants HeaderLocation, [In, MarshalAs(UnmanagedType.BStr)] string LeftDocumentTitle, [In, MarshalAs(UnmanagedType.BStr)] string CenterDocumentTitle, [In, MarshalAs(UnmanagedType.BStr)] string RightDocumentTitle, [In, MarshalAs(UnmanagedType.BStr)] string UserBMP = "0");
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xe0)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetRemarksInfo([In] short RemarksRowCount = 1);
        /// <summary>
        /// Border style and border types are required. The shading arguments default as in
        /// SetTableCellShading.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xe1)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetTableNextLineFormat([In] GrRtfEngineBorderStyleConstants BorderStyle, [In] GrRtfEngineBorderTypeConstants Borders, [In] GrRtfEngineTextureTypeConstants Texture = GrRtfEngineTextureTypeConstants.gretxtcTextureType_None, [In, ComAliasName("stdole.OLE_COLOR")] uint Back = uint.MaxValue, [In, ComAliasName("stdole.OLE_COLOR")] uint Front = uint.MaxValue, [In] short ShadingPercent = 0);
        /// <summary>
        /// Takes a substitution type, a double value and the BSTR to put in its place.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xe2)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetTableNumericSubst([In] GrRtfEngineSubstitutionTypeConstants SubstType, [In] double Value, [In, MarshalAs(UnmanagedType.BStr)] string SubstValue);
        /// <summary>
        /// ColumnsCount is passed apart from the Columns and Formats arrays. SetTableNumericFormatI
        /// sets one column by index with an int format.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xe3)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetTableNumericFormat([In] short ColumnsCount, [In, Out] ref Array Columns, [In, Out] ref Array Formats);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xe5)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetTableNumericFormatI([In] short ColumnIndex, [In] int NumericFormat);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(230)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteTableLineD([In, Out] ref Array Cells, [In, Out] ref Array BorderStyles, [In, Out] ref Array Borders, [In, Out] ref Array AlignStyle, [In, Out] ref Array FontAttributes, [In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(tagGrRTFEngineTextureInfo))] ref Array TextureInfo);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xe7)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteHeaderPage_Remarks();
        /// <summary>
        /// 0.029999999329447746 is the single-precision value nearest 0.03, widened to double.
        /// SetTableLeftEdgePosition uses the same default.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xe8)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetSpaceBetweenTableCells([In] double Space = 0.029999999329447746);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xe9)]
        double GetSpaceBetweenTableCells();
        /// <summary>
        /// Takes only a path and a bool that defaults to true, instead of the font, color, style
        /// and list arrays that OpenDocument takes.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xea)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object OpenDocumentS([In, MarshalAs(UnmanagedType.BStr)] string PathFile, [In] bool CreateDefaultRTFHeader = true);
        /// <summary>
        /// ResetSectionProperties defaults to false.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xeb)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object StartNewSection([In] bool ResetSectionProperties = false);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xec)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetTableLeftEdgePosition([In] double Space = 0.029999999329447746);
        [DispId(0xed), MethodImpl(MethodImplOptions.InternalCall)]
        double GetTableLeftEdgePosition();
        /// <summary>
        /// Both arguments are required: a template path as a BSTR and a bool for loading its
        /// styles.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xee)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object UseTemplateFile([In, MarshalAs(UnmanagedType.BStr)] string TemplateFileName, [In] bool LoadStyles);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xef)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object StartFileTable();
        /// <summary>
        /// SubdocName is Optional without a default, so omitting it passes null. InsertSubdocument
        /// below takes such a name.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(240)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteFileInFileTable([In] GrRtfEngineFileSystemConstants FSTypes, [In, MarshalAs(UnmanagedType.BStr)] string FilePath, [Optional, In, MarshalAs(UnmanagedType.BStr)] string SubdocName);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xf1)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object EndFileTable();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xf2)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object InsertSubdocument([In, MarshalAs(UnmanagedType.BStr)] string SubdocName);
        /// <summary>
        /// Returns void. Any failure reaches the caller only as a COMException raised from a
        /// failing HRESULT.
        /// </summary>
        [DispId(0xf3), MethodImpl(MethodImplOptions.InternalCall)]
        void PrintDocument([In, MarshalAs(UnmanagedType.BStr)] string DocPathName);
        /// <summary>
        /// Returns the path directly as a BSTR, and GetMaximalAvailableWidth below returns a
        /// double, neither wrapped in a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xf4)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetDocumentPath();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xf5)]
        double GetMaximalAvailableWidth();
        /// <summary>
        /// Returns void. The three optional texts default to empty strings, not to "0" as
        /// elsewhere.
        /// </summary>
        [DispId(0xf6), MethodImpl(MethodImplOptions.InternalCall)]
        void WriteSymbolText([In, MarshalAs(UnmanagedType.BStr)] string Symbol, [In, MarshalAs(UnmanagedType.BStr)] string ExtraText = "", [In, MarshalAs(UnmanagedType.BStr)] string SubscriptText = "", [In, MarshalAs(UnmanagedType.BStr)] string SuperscriptText = "");
        /// <summary>
        /// Same parameters and defaults as WriteText, but it returns void instead of a VARIANT.
        /// </summary>
        [DispId(0xf7), MethodImpl(MethodImplOptions.InternalCall)]
        void WriteTextS([In, MarshalAs(UnmanagedType.BStr)] string Text, [In, MarshalAs(UnmanagedType.BStr)] string Style = "0", [In] bool ReplaceFieldCodes = false);
        /// <summary>
        /// Same parameters as WriteTableLine, including VT_RECORD marshaling of TextureInfo, but it
        /// returns void.
        /// </summary>
        [DispId(0xf8), MethodImpl(MethodImplOptions.InternalCall)]
        void WriteTableLineS([In, Out] ref Array Cells, [In, Out] ref Array BorderStyles, [In, Out] ref Array Borders, [In, Out] ref Array AlignStyle, [In, Out] ref Array FontAttributes, [In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(tagGrRTFEngineTextureInfo))] ref Array TextureInfo);
        /// <summary>
        /// Same parameters as WriteTableTitle, including RepeatOnNewPage defaulting to true, but it
        /// returns void.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xf9)]
        void WriteTableTitleS([In] short TitleColumnsCount, [In, Out] ref Array Titles, [In, MarshalAs(UnmanagedType.BStr)] string Style, [In, Out] ref Array StartColumn, [In, Out] ref Array EndColumn, [In] bool RepeatOnNewPage = true);
        /// <summary>
        /// Matches WriteTableLineS except that TextureInfo has no SafeArraySubType, so it gets the
        /// default marshaling for Array rather than a VT_RECORD array of tagGrRTFEngineTextureInfo.
        /// </summary>
        [DispId(250), MethodImpl(MethodImplOptions.InternalCall)]
        void WriteTableLineS_Ex([In, Out] ref Array Cells, [In, Out] ref Array BorderStyles, [In, Out] ref Array Borders, [In, Out] ref Array AlignStyle, [In, Out] ref Array FontAttributes, [In, Out] ref Array TextureInfo);
    }
}
