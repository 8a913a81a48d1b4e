namespace RTFENGINECOMLib
{
	using System.Runtime.InteropServices;

	/// <summary>
	/// The coclass interface: callers declare their variables with it and create the engine with
	/// <c>new GrRtfDocumentEngine()</c>, which the CoClass attribute turns into the class below.
	/// </summary>
	[ComImport]
	[Guid("9BE86037-4619-4B46-8BD5-B359DD95CF74")]
	[CoClass(typeof(GrRtfDocumentEngineClass))]
	public interface GrRtfDocumentEngine : IGrRtfDocumentEngine, IGrRtfDocumentEngineEvent_Event
	{
	}

	/// <summary>The event side of the engine's source interface.</summary>
	[ComVisible(false)]
	public interface IGrRtfDocumentEngineEvent_Event
	{
		event IGrRtfDocumentEngineEvent_RTFEngineErrorEventHandler RTFEngineError;
	}

	/// <summary>One cell of a table column (GrRTFEngineTableColumnInfo.Cell).</summary>
	[StructLayout(LayoutKind.Sequential, Pack = 8)]
	public struct GrRTFEngineTableCellInfo
	{
		[MarshalAs(UnmanagedType.BStr)]
		public string Text;
		public GrRtfEngineBorderStyleConstants BorderStyle;
		public GrRtfEngineBorderTypeConstants Borders;
		public GrRtfEngineAlignTypeConstants AlignStyle;
		public GrRtfEngineFontAttributesConstants FontAttributes;
		public tagGrRTFEngineTextureInfo TextureInfo;
	}
}
