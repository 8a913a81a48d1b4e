// Stand-in for the RTF document engine COM server (CLSID 0557AB5D-..., declared in
// 002_RTFENGINECOMLib), which is not here and could not run without COM anyway. It is what
// `New GrRtfDocumentEngine` creates (the CoClass of the interface), is compiled into the
// RTFENGINECOMLib assembly, and writes a real RTF file for the members the programs call:
// document format and info, header and footer, character and paragraph format, text, page
// breaks, tables and JPEG images. The document is kept in memory and written on CloseDocument.
// PrintDocument sends a file to a printer, a device: here it is a plain stand-in.
namespace RTFEngine
{
	using System;
	using System.Collections.Generic;
	using System.Globalization;
	using System.IO;
	using System.Text;
	using RTFENGINECOMLib;

	public class RtfDocumentEngine : GrRtfDocumentEngine
	{
		const double TwipsPerCm = 1440 / 2.54;
		const string DefaultFont = "Arial";

		string path;
		readonly StringBuilder body = new StringBuilder();
		readonly List<string> fonts = new List<string>();
		readonly List<uint> colors = new List<uint>();
		string info = "", headerGroup = "", footerGroup = "";

		// page (cm)
		double paperW = 21, paperH = 29.7, marginL = 2.5, marginR = 2.5, marginT = 2.5, marginB = 2.5;
		double headerY = 1.25, footerY = 1.25, tabSpacing = 1.25;
		bool landscape, facing;
		int startPage = 1;

		// character and paragraph state
		string font = DefaultFont;
		short fontSize = 10;
		uint fontColor;
		bool bold, italic, underline;
		GrRtfEngineAlignTypeConstants align = GrRtfEngineAlignTypeConstants.greatcAlignType_Left;
		double indentL, indentR, indentFirst;
		bool paraOpen, lastWasRow;

		// table
		int[] cellRight = new int[0];
		bool titleRowsDone;

		static string Tw(double cm) { return ((int)Math.Round(cm * TwipsPerCm)).ToString(CultureInfo.InvariantCulture); }

		int FontIndex(string name)
		{
			if (string.IsNullOrEmpty(name)) name = DefaultFont;
			int i = fonts.FindIndex(f => string.Equals(f, name, StringComparison.OrdinalIgnoreCase));
			if (i < 0) { fonts.Add(name); i = fonts.Count - 1; }
			return i;
		}

		// Colour table index (0 is the automatic colour); OLE_COLOR is 0x00BBGGRR, system colours
		// (high bit set) are taken as automatic.
		int ColorIndex(uint c)
		{
			if ((c & 0x80000000) != 0) return 0;
			int i = colors.IndexOf(c & 0xFFFFFF);
			if (i < 0) { colors.Add(c & 0xFFFFFF); i = colors.Count - 1; }
			return i + 1;
		}

		string CharFormat(bool b, bool i, bool u, short size)
		{
			return "\\f" + FontIndex(font) + "\\fs" + (size * 2) + "\\cf" + ColorIndex(fontColor) + (b ? "\\b" : "") + (i ? "\\i" : "") + (u ? "\\ul" : "") + " ";
		}

		string Run(string text) { return "{" + CharFormat(bold, italic, underline, fontSize) + Convert(text) + "}"; }

		string ParaFormat()
		{
			return AlignWord(align) + "\\li" + Tw(indentL) + "\\ri" + Tw(indentR) + "\\fi" + Tw(indentFirst);
		}

		static string AlignWord(GrRtfEngineAlignTypeConstants a)
		{
			switch (a)
			{
				case GrRtfEngineAlignTypeConstants.greatcAlignType_Right: return "\\qr";
				case GrRtfEngineAlignTypeConstants.greatcAlignType_Center: return "\\qc";
				case GrRtfEngineAlignTypeConstants.greatcAlignType_Justify: return "\\qj";
				default: return "\\ql";
			}
		}

		void OpenPara()
		{
			if (paraOpen) return;
			body.Append("\\pard\\plain\\s0").Append(ParaFormat()).Append(' ');
			paraOpen = true;
			lastWasRow = false;
		}

		void EndOpenPara()
		{
			if (paraOpen) { body.Append("\\par\r\n"); paraOpen = false; }
		}

		static readonly string[] PassWords = { "par", "line", "tab", "sub", "super", "nosupersub", "b", "i", "ul", "ulnone" };
		const string SymbolLower = "αβχδεφγηιϕκλμνοπθρστυϖωξψζ";
		const string SymbolUpper = "ΑΒΧΔΕΦΓΗΙϑΚΛΜΝΟΠΘΡΣΤΥςΩΞΨΖ";

		// Text to RTF: braces and other backslashes are escaped, characters beyond ASCII become
		// \u. The fragments the programs embed pass through: the control words above, "\symbol x"
		// (a letter in the Symbol font, written as its Greek character) and \PAGENUM, \NUMPAGES
		// (page fields, in header and footer texts).
		static string Convert(string text)
		{
			if (string.IsNullOrEmpty(text)) return "";
			var sb = new StringBuilder();
			for (int k = 0; k < text.Length; k++)
			{
				char c = text[k];
				if (c == '\\')
				{
					int e = k + 1;
					while (e < text.Length && char.IsLetter(text[e]) && text[e] < 128) e++;
					string word = text.Substring(k + 1, e - k - 1);
					if (word == "symbol" && e + 1 < text.Length && text[e] == ' ')
					{
						char s = text[e + 1];
						if (s >= 'a' && s <= 'z') s = SymbolLower[s - 'a'];
						else if (s >= 'A' && s <= 'Z') s = SymbolUpper[s - 'A'];
						sb.Append(Convert(s.ToString()));
						k = e + 1;
						continue;
					}
					if (word == "PAGENUM" || word == "NUMPAGES")
					{
						sb.Append("{\\field{\\*\\fldinst ").Append(word == "PAGENUM" ? "PAGE" : "NUMPAGES").Append("}{\\fldrslt 1}}");
						k = e - 1;
						continue;
					}
					if (Array.IndexOf(PassWords, word) >= 0)
					{
						int d = e;
						if (d < text.Length && text[d] == '-') d++;
						while (d < text.Length && char.IsDigit(text[d])) d++;
						bool delimited = d < text.Length && text[d] == ' ';
						if (delimited) d++;
						sb.Append(text, k, d - k);
						if (!delimited) sb.Append(' ');
						k = d - 1;
						continue;
					}
					sb.Append("\\\\");
				}
				else if (c == '{' || c == '}') sb.Append('\\').Append(c);
				else if (c == '\r') { }
				else if (c == '\n') sb.Append("\\line ");
				else if (c == '\t') sb.Append("\\tab ");
				else if (c > 127) sb.Append("\\u").Append((int)(short)c).Append('?');
				else sb.Append(c);
			}
			return sb.ToString();
		}

		// ---- document ----

		public object OpenDocumentS(string PathFile, bool CreateDefaultRTFHeader = true)
		{
			File.WriteAllText(PathFile, "");
			path = PathFile;
			body.Clear(); fonts.Clear(); colors.Clear();
			FontIndex(DefaultFont);
			info = headerGroup = footerGroup = "";
			font = DefaultFont; fontSize = 10; fontColor = 0; bold = italic = underline = false;
			align = GrRtfEngineAlignTypeConstants.greatcAlignType_Left; indentL = indentR = indentFirst = 0;
			paraOpen = lastWasRow = false;
			return null;
		}

		public object CloseDocument(bool UpdateFields = false)
		{
			if (path == null) return null;
			EndOpenPara();
			if (lastWasRow) body.Append("\\pard\\plain\\s0\\par\r\n");
			var doc = new StringBuilder();
			doc.Append("{\\rtf1\\ansi\\ansicpg1252\\deff0\\deflang1024\r\n{\\fonttbl");
			for (int i = 0; i < fonts.Count; i++) doc.Append("{\\f").Append(i).Append("\\fnil\\fcharset0 ").Append(fonts[i]).Append(";}");
			doc.Append("}\r\n{\\colortbl;");
			foreach (uint c in colors) doc.Append("\\red").Append(c & 0xFF).Append("\\green").Append((c >> 8) & 0xFF).Append("\\blue").Append((c >> 16) & 0xFF).Append(';');
			doc.Append("}\r\n{\\stylesheet{\\s0\\ql\\f0\\fs20 Normal;}{\\s1\\qc\\b\\f0\\fs20\\sbasedon0 Table Title;}}\r\n");
			if (info != "") doc.Append("{\\info").Append(info).Append("}\r\n");
			doc.Append("\\paperw").Append(Tw(PageW())).Append("\\paperh").Append(Tw(PageH()))
				.Append("\\margl").Append(Tw(marginL)).Append("\\margr").Append(Tw(marginR))
				.Append("\\margt").Append(Tw(marginT)).Append("\\margb").Append(Tw(marginB))
				.Append("\\deftab").Append(Tw(tabSpacing)).Append("\\widowctrl").Append(facing ? "\\facingp" : "").Append(landscape ? "\\landscape" : "")
				.Append("\r\n\\sectd").Append(landscape ? "\\lndscpsxn" : "").Append("\\headery").Append(Tw(headerY)).Append("\\footery").Append(Tw(footerY))
				.Append("\\pgnstarts").Append(startPage).Append("\\pgnrestart\r\n");
			doc.Append(headerGroup).Append(footerGroup).Append(body).Append("}\r\n");
			File.WriteAllText(path, doc.ToString(), Encoding.ASCII);
			path = null;
			return null;
		}

		public void PrintDocument(string DocPathName)
		{
			System.Diagnostics.Trace.TraceInformation("RTF engine: no printer here, " + DocPathName + " not printed");
		}

		double PageW() { return landscape ? Math.Max(paperW, paperH) : Math.Min(paperW, paperH); }
		double PageH() { return landscape ? Math.Min(paperW, paperH) : Math.Max(paperW, paperH); }

		public object SetDocumentFormatDD(GrRtfEnginePaperSizeConstants PaperSize, double PaperWidth, double PaperHeight, double LeftMargin, double RightMargin, double TopMargin, double BottomMargin, double HeaderMargin, double FooterMargin, short StartPageNumber, bool FacingPages, bool Landscape, double DefaultTabSpacing, int Language, bool EnableWidowOrphanControl, GrRtfEngineNotePositionConstants FootnotesPosition, GrRtfEngineNotePositionConstants EndnotePositions, double HyphenationHotZone, bool AlignPageAndParagraphBorders, bool PageBorderSurroundHeader, bool PageBorderSurroundFooter, ref GrRTFEngineBorderInfo BorderInfo)
		{
			// sizes in cm; an H size is the landscape form of the one below it
			switch (PaperSize)
			{
				case GrRtfEnginePaperSizeConstants.grepscPaperSize_Custom: paperW = PaperWidth; paperH = PaperHeight; break;
				case GrRtfEnginePaperSizeConstants.grepscPaperSize_A5: case GrRtfEnginePaperSizeConstants.grepscPaperSize_A5H: paperW = 14.8; paperH = 21; break;
				case GrRtfEnginePaperSizeConstants.grepscPaperSize_A3: case GrRtfEnginePaperSizeConstants.grepscPaperSize_A3H: paperW = 29.7; paperH = 42; break;
				case GrRtfEnginePaperSizeConstants.grepscPaperSize_B5: case GrRtfEnginePaperSizeConstants.grepscPaperSize_B5H: paperW = 17.6; paperH = 25; break;
				case GrRtfEnginePaperSizeConstants.grepscPaperSize_Legal: case GrRtfEnginePaperSizeConstants.grepscPaperSize_LegalH: paperW = 21.59; paperH = 35.56; break;
				case GrRtfEnginePaperSizeConstants.grepscPaperSize_Letter: case GrRtfEnginePaperSizeConstants.grepscPaperSize_LetterH: paperW = 21.59; paperH = 27.94; break;
				case GrRtfEnginePaperSizeConstants.grepscPaperSize_Executive: case GrRtfEnginePaperSizeConstants.grepscPaperSize_ExecutiveH: paperW = 18.41; paperH = 26.67; break;
				case GrRtfEnginePaperSizeConstants.grepscPaperSize_Envelope9: case GrRtfEnginePaperSizeConstants.grepscPaperSize_Envelope9H: paperW = 9.84; paperH = 22.54; break;
				case GrRtfEnginePaperSizeConstants.grepscPaperSize_Envelope10: case GrRtfEnginePaperSizeConstants.grepscPaperSize_Envelope10H: paperW = 10.48; paperH = 24.13; break;
				case GrRtfEnginePaperSizeConstants.grepscPaperSize_EnvelopeDL: case GrRtfEnginePaperSizeConstants.grepscPaperSize_EnvelopeDLH: paperW = 11; paperH = 22; break;
				case GrRtfEnginePaperSizeConstants.grepscPaperSize_EnvelopeC5: case GrRtfEnginePaperSizeConstants.grepscPaperSize_EnvelopeC5H: paperW = 16.2; paperH = 22.9; break;
				case GrRtfEnginePaperSizeConstants.grepscPaperSize_EnvelopeB5: case GrRtfEnginePaperSizeConstants.grepscPaperSize_EnvelopeB5H: paperW = 17.6; paperH = 25; break;
				case GrRtfEnginePaperSizeConstants.grepscPaperSize_Envelope7: case GrRtfEnginePaperSizeConstants.grepscPaperSize_Envelope7H: paperW = 9.84; paperH = 19.05; break;
				case GrRtfEnginePaperSizeConstants.GrRtfEnginePaperSizeEnv4: case GrRtfEnginePaperSizeConstants.GrRtfEnginePaperSizeEnv4 + 1: paperW = 22.9; paperH = 32.4; break;
				default: paperW = 21; paperH = 29.7; break;
			}
			landscape = Landscape || (PaperSize != GrRtfEnginePaperSizeConstants.grepscPaperSize_Custom && (int)PaperSize % 2 == 1);
			marginL = LeftMargin; marginR = RightMargin; marginT = TopMargin; marginB = BottomMargin;
			headerY = HeaderMargin; footerY = FooterMargin; tabSpacing = DefaultTabSpacing > 0 ? DefaultTabSpacing : 1.25;
			startPage = Math.Max((int)StartPageNumber, 1);
			facing = FacingPages;
			return null;
		}

		public double GetMaximalAvailableWidth() { return PageW() - marginL - marginR; }

		public object SetDocumentInfo(string Title, string Subject = "0", string Author = "0", string Company = "0", string Category = "0", string Keywords = "0", string Comments = "0")
		{
			var sb = new StringBuilder();
			string[] words = { "title", "subject", "author", "*\\company", "category", "keywords", "doccomm" };
			string[] values = { Title, Subject, Author, Company, Category, Keywords, Comments };
			for (int i = 0; i < words.Length; i++)
				if (!string.IsNullOrEmpty(values[i]) && values[i] != "0") sb.Append("{\\").Append(words[i]).Append(' ').Append(Convert(values[i])).Append('}');
			DateTime n = DateTime.Now;
			sb.Append("{\\creatim\\yr").Append(n.Year).Append("\\mo").Append(n.Month).Append("\\dy").Append(n.Day).Append("\\hr").Append(n.Hour).Append("\\min").Append(n.Minute).Append('}');
			info = sb.ToString();
			return null;
		}

		// ---- header and footer ----

		static string Given(string s) { return s == null || s == "0" ? "" : s; }

		static string LocationWord(string kind, int location)
		{
			switch (location)
			{
				case 2: return kind + "l";
				case 3: return kind + "r";
				case 4: return kind + "f";
				default: return kind;
			}
		}

		// One paragraph: left text, centred text and right text on tab stops, with an optional rule.
		string ThreePartPara(string left, string centre, string right, string rule)
		{
			double w = GetMaximalAvailableWidth();
			return "\\pard\\plain\\ql\\tqc\\tx" + Tw(w / 2) + "\\tqr\\tx" + Tw(w) + rule + "{" + CharFormat(false, false, false, 8) + Convert(Given(left)) + "\\tab " + Convert(Given(centre)) + "\\tab " + Convert(Given(right)) + "}\\par";
		}

		string SpecialGroup(string word, string content) { return "{\\" + word + " " + content + "}\r\n"; }

		const string RuleBelow = "\\brdrb\\brdrs\\brdrw10\\brsp40";
		const string RuleAbove = "\\brdrt\\brdrs\\brdrw10\\brsp40";

		public object SetSpecialHeader(GrRtfEnginePredefinedHeaderConstants Header, GrRtfEngineHeaderLocationConstants HeaderLocation, string LeftAlignedStr, string CenterAlignedStr = "0", string RightAlignedStr = "0")
		{
			if (Header == GrRtfEnginePredefinedHeaderConstants.grephcHeader_Product) return SetSpecialHeader_ProductTypeTable(HeaderLocation, LeftAlignedStr, CenterAlignedStr, RightAlignedStr, "0");
			headerGroup = SpecialGroup(LocationWord("header", (int)HeaderLocation), ThreePartPara(LeftAlignedStr, CenterAlignedStr, RightAlignedStr, Header == GrRtfEnginePredefinedHeaderConstants.grephcHeader_Border ? RuleBelow : ""));
			return null;
		}

		public object SetSpecialHeader_BorderType(GrRtfEngineHeaderLocationConstants HeaderLocation, string LeftAlignedStr, string CenterAlignedStr, string RightAlignedStr)
		{
			headerGroup = SpecialGroup(LocationWord("header", (int)HeaderLocation), ThreePartPara(LeftAlignedStr, CenterAlignedStr, RightAlignedStr, RuleBelow));
			return null;
		}

		// A ruled table of three cells: left (with the logo, if any), centre title in bold, right.
		// UserBMP "0" means no logo, "" the engine's own logo (there is none here), else an image file.
		public object SetSpecialHeader_ProductTypeTable(GrRtfEngineHeaderLocationConstants HeaderLocation, string LeftDocumentTitle, string CenterDocumentTitle, string RightDocumentTitle, string UserBMP = "0")
		{
			double w = GetMaximalAvailableWidth();
			string border = "\\clbrdrt\\brdrs\\brdrw10\\clbrdrl\\brdrs\\brdrw10\\clbrdrb\\brdrs\\brdrw10\\clbrdrr\\brdrs\\brdrw10\\clvertalc";
			var sb = new StringBuilder("\\trowd\\trgaph70\\trleft0");
			sb.Append(border).Append("\\cellx").Append(Tw(w / 4)).Append(border).Append("\\cellx").Append(Tw(w * 3 / 4)).Append(border).Append("\\cellx").Append(Tw(w));
			sb.Append("\\pard\\plain\\intbl\\ql ");
			if (!string.IsNullOrEmpty(UserBMP) && UserBMP != "0" && File.Exists(UserBMP)) sb.Append(Picture(UserBMP, false, -1, 1.2, 100, 100)).Append("\\line ");
			sb.Append("{").Append(CharFormat(false, false, false, 8)).Append(Convert(Given(LeftDocumentTitle))).Append("}\\cell");
			sb.Append("\\pard\\plain\\intbl\\qc{").Append(CharFormat(true, false, false, 10)).Append(Convert(Given(CenterDocumentTitle))).Append("}\\cell");
			sb.Append("\\pard\\plain\\intbl\\qr{").Append(CharFormat(false, false, false, 8)).Append(Convert(Given(RightDocumentTitle))).Append("}\\cell\\row");
			sb.Append("\\pard\\plain\\fs8\\par");
			headerGroup = SpecialGroup(LocationWord("header", (int)HeaderLocation), sb.ToString());
			return null;
		}

		public object SetSpecialFooter(GrRtfEnginePredefinedFooterConstants Footer, GrRtfEngineFooterLocationConstants FooterLocation, string LeftAlignedStr, string CenterAlignedStr = "0", string RightAlignedStr = "0")
		{
			footerGroup = SpecialGroup(LocationWord("footer", (int)FooterLocation), ThreePartPara(LeftAlignedStr, CenterAlignedStr, RightAlignedStr, Footer == GrRtfEnginePredefinedFooterConstants.grepfcFooter_Border || Footer == GrRtfEnginePredefinedFooterConstants.grepfcFooter_Table ? RuleAbove : ""));
			return null;
		}

		public object SetSpecialFooter_BorderType(GrRtfEngineFooterLocationConstants FooterLocation, string LeftAlignedStr, string CenterAlignedStr, string RightAlignedStr)
		{
			footerGroup = SpecialGroup(LocationWord("footer", (int)FooterLocation), ThreePartPara(LeftAlignedStr, CenterAlignedStr, RightAlignedStr, RuleAbove));
			return null;
		}

		// The document's file name on the left and, unless ExcludeData, today's date on the right.
		public object SetSpecialFooter_FileInfo(GrRtfEngineFooterLocationConstants FooterLocation, bool ExcludeData = false)
		{
			string date = ExcludeData ? "" : DateTime.Now.ToString("d", CultureInfo.CurrentCulture);
			footerGroup = SpecialGroup(LocationWord("footer", (int)FooterLocation), ThreePartPara(Path.GetFileName(path ?? ""), "", date, RuleAbove));
			return null;
		}

		// ---- character format ----

		public object SetFont(string FontName) { font = string.IsNullOrEmpty(FontName) ? DefaultFont : FontName; return null; }
		public string GetFont() { return font; }
		public object SetFontSize(short FontSize) { if (FontSize > 0) fontSize = FontSize; return null; }
		public object SetFontColor(uint Color) { fontColor = Color; return null; }
		public uint GetFontColor() { return fontColor; }
		public object SetBold(bool Bold) { bold = Bold; return null; }
		public object SetItalic(bool Italic) { italic = Italic; return null; }
		public object SetUnderline(bool Underline) { underline = Underline; return null; }
		public bool GetBold() { return bold; }
		public bool GetItalic() { return italic; }
		public bool GetUnderline() { return underline; }

		// ---- paragraph format: takes effect in the paragraph being written, or the next one ----

		public object SetParagraphAlignment(GrRtfEngineAlignTypeConstants Justify)
		{
			align = Justify;
			if (paraOpen) body.Append(AlignWord(align)).Append(' ');
			return null;
		}

		public object SetParagraphIndentation(double LeftIndent = -1.0, double RightIndent = -1.0, double FirstLineIndent = -1.0)
		{
			if (LeftIndent != -1) indentL = LeftIndent;
			if (RightIndent != -1) indentR = RightIndent;
			if (FirstLineIndent != -1) indentFirst = FirstLineIndent;
			if (paraOpen) body.Append("\\li").Append(Tw(indentL)).Append("\\ri").Append(Tw(indentR)).Append("\\fi").Append(Tw(indentFirst)).Append(' ');
			return null;
		}

		public object GetParagraphIndentation(ref double LeftIndent, ref double RightIndent, ref double FirstLineIndent)
		{
			LeftIndent = indentL; RightIndent = indentR; FirstLineIndent = indentFirst;
			return null;
		}

		// ---- text ----

		public object WriteText(string Text, string Style = "0", bool ReplaceFieldCodes = false)
		{
			OpenPara();
			body.Append(Run(Text));
			return null;
		}

		public void WriteTextS(string Text, string Style = "0", bool ReplaceFieldCodes = false) { WriteText(Text, Style, ReplaceFieldCodes); }

		public object WriteParagraph(string Text, string Style = "0", bool ReplaceFieldCodes = false)
		{
			OpenPara();
			if (!string.IsNullOrEmpty(Text)) body.Append(Run(Text));
			EndOpenPara();
			return null;
		}

		public object WritePageJump()
		{
			OpenPara();
			body.Append("\\page\r\n");
			return null;
		}

		// ---- tables ----

		public object StartTable(short ColumnsCount, GrRtfEngineWidthConstants WidthType, ref Array Widths, bool NumericData = true)
		{
			EndOpenPara();
			int n = Math.Max((int)ColumnsCount, 1);
			var w = new double[n];
			double total = 0;
			for (int i = 0; i < n; i++)
			{
				w[i] = Widths != null && i < Widths.Length ? System.Convert.ToDouble(Widths.GetValue(Widths.GetLowerBound(0) + i)) : 0;
				total += w[i];
			}
			double scale = 1;
			if (WidthType == GrRtfEngineWidthConstants.grewcWidth_Proportion && total > 0) scale = GetMaximalAvailableWidth() / total;
			cellRight = new int[n];
			double x = 0;
			for (int i = 0; i < n; i++)
			{
				x += (w[i] > 0 ? w[i] : GetMaximalAvailableWidth() / n) * scale;
				cellRight[i] = (int)Math.Round(x * TwipsPerCm);
			}
			titleRowsDone = false;
			return null;
		}

		public object EndTable()
		{
			EndOpenPara();
			cellRight = new int[0];
			return null;
		}

		static object Item(Array a, int i)
		{
			return a == null || i >= a.Length ? null : a.GetValue(a.GetLowerBound(0) + i);
		}

		static string StrItem(Array a, int i) { return System.Convert.ToString(Item(a, i)); }

		static int IntItem(Array a, int i)
		{
			return System.Convert.ToInt32(Item(a, i));
		}

		static string BorderWord(GrRtfEngineBorderStyleConstants style)
		{
			switch (style)
			{
				case GrRtfEngineBorderStyleConstants.grebscBorderStyle_None: return null;
				case GrRtfEngineBorderStyleConstants.grebscBorderStyle_Shadowed: return "\\brdrsh";
				case GrRtfEngineBorderStyleConstants.grebscBorderStyle_Double: return "\\brdrdb";
				case GrRtfEngineBorderStyleConstants.grebscBorderStyle_Dot: return "\\brdrdot";
				case GrRtfEngineBorderStyleConstants.grebscBorderStyle_Dashed: return "\\brdrdash";
				case GrRtfEngineBorderStyleConstants.grebscBorderStyle_Hairline: return "\\brdrhair";
				case GrRtfEngineBorderStyleConstants.grebscBorderStyle_DashSmall: return "\\brdrdashsm";
				case GrRtfEngineBorderStyleConstants.grebscBorderStyle_DotDash: return "\\brdrdashd";
				case GrRtfEngineBorderStyleConstants.grebscBorderStyle_DotDotDash: return "\\brdrdashdd";
				case GrRtfEngineBorderStyleConstants.grebscBorderStyle_Triple: return "\\brdrtriple";
				case GrRtfEngineBorderStyleConstants.grebscBorderStyle_Wavy: return "\\brdrwavy";
				case GrRtfEngineBorderStyleConstants.grebscBorderStyle_DoubleWavy: return "\\brdrwavydb";
				case GrRtfEngineBorderStyleConstants.grebscBorderStyle_Emboss3D: return "\\brdremboss";
				case GrRtfEngineBorderStyleConstants.grebscBorderStyle_Engrave: return "\\brdrengrave";
				default: return "\\brdrs";
			}
		}

		// Borders is a set of flags (left, right, top, bottom), or all of them (-1).
		static string CellBorders(GrRtfEngineBorderStyleConstants style, GrRtfEngineBorderTypeConstants borders)
		{
			string word = BorderWord(style);
			if (word == null || borders == GrRtfEngineBorderTypeConstants.grebtcBorderType_None) return "";
			var sb = new StringBuilder();
			if ((borders & GrRtfEngineBorderTypeConstants.grebtcBorderType_Top) != 0) sb.Append("\\clbrdrt").Append(word).Append("\\brdrw10");
			if ((borders & GrRtfEngineBorderTypeConstants.grebtcBorderType_Left) != 0) sb.Append("\\clbrdrl").Append(word).Append("\\brdrw10");
			if ((borders & GrRtfEngineBorderTypeConstants.grebtcBorderType_Bottom) != 0) sb.Append("\\clbrdrb").Append(word).Append("\\brdrw10");
			if ((borders & GrRtfEngineBorderTypeConstants.grebtcBorderType_Right) != 0) sb.Append("\\clbrdrr").Append(word).Append("\\brdrw10");
			return sb.ToString();
		}

		void BeginRow(bool header)
		{
			EndOpenPara();
			if (cellRight.Length == 0) { Array none = new double[0]; StartTable(1, GrRtfEngineWidthConstants.grewcWidth_CM, ref none); }
			body.Append("\\trowd\\trgaph70\\trleft0").Append(header ? "\\trhdr" : "");
		}

		void EndRow()
		{
			body.Append("\\row\r\n");
			lastWasRow = true;
		}

		// Title i covers the columns StartColumn(i)..EndColumn(i), 0-based; the titles are bold,
		// centred and ruled, and repeat at the top of each page while they head the table.
		public void WriteTableTitleS(short TitleColumnsCount, ref Array Titles, string Style, ref Array StartColumn, ref Array EndColumn, bool RepeatOnNewPage = true)
		{
			int n = TitleColumnsCount;
			if (n <= 0) return;
			BeginRow(RepeatOnNewPage && !titleRowsDone);
			var cells = new StringBuilder();
			int last = cellRight.Length - 1, done = -1;
			for (int i = 0; i < n && done < last; i++)
			{
				int start = Math.Max(IntItem(StartColumn, i), done + 1);
				int end = Math.Min(Math.Max(IntItem(EndColumn, i), start), last);
				if (start > done + 1 && start <= last)
				{
					// columns no title covers get an empty cell
					body.Append("\\cellx").Append(cellRight[start - 1]);
					cells.Append("\\pard\\plain\\intbl\\cell");
				}
				done = end;
				body.Append(CellBorders(GrRtfEngineBorderStyleConstants.grebscBorderStyle_Single, GrRtfEngineBorderTypeConstants.grebtcBorderType_All)).Append("\\clvertalc\\cellx").Append(cellRight[end]);
				cells.Append("\\pard\\plain\\intbl\\s1\\qc{").Append(CharFormat(true, italic, underline, fontSize)).Append(Convert(StrItem(Titles, i))).Append("}\\cell");
			}
			body.Append(cells);
			EndRow();
		}

		public void WriteTableLineS(ref Array Cells, ref Array BorderStyles, ref Array Borders, ref Array AlignStyle, ref Array FontAttributes, ref Array TextureInfo)
		{
			titleRowsDone = true;
			BeginRow(false);
			var cells = new StringBuilder();
			for (int i = 0; i < cellRight.Length; i++)
			{
				body.Append(CellBorders((GrRtfEngineBorderStyleConstants)IntItem(BorderStyles, i), (GrRtfEngineBorderTypeConstants)IntItem(Borders, i)));
				var t = Item(TextureInfo, i) is tagGrRTFEngineTextureInfo tex ? tex : new tagGrRTFEngineTextureInfo();
				// an all-zero texture (black with no pattern or shading) is no background
				if (t.BackColor != 0 || t.TexturePattern != 0 || t.ShadingPercent != 0)
					body.Append("\\clcbpat").Append(ColorIndex(t.BackColor)).Append(t.ShadingPercent > 0 ? "\\clshdng" + (t.ShadingPercent * 100) : "");
				body.Append("\\cellx").Append(cellRight[i]);
				var a = (GrRtfEngineFontAttributesConstants)IntItem(FontAttributes, i);
				cells.Append("\\pard\\plain\\intbl").Append(AlignWord((GrRtfEngineAlignTypeConstants)IntItem(AlignStyle, i)))
					.Append('{').Append(CharFormat((a & GrRtfEngineFontAttributesConstants.grefacFontAttributes_Bold) != 0, (a & GrRtfEngineFontAttributesConstants.grefacFontAttributes_Italic) != 0, (a & GrRtfEngineFontAttributesConstants.grefacFontAttributes_Underline) != 0, fontSize)).Append(Convert(StrItem(Cells, i))).Append("}\\cell");
			}
			body.Append(cells);
			EndRow();
		}

		// ---- images ----

		// A JPEG (embedded as is) or other image (converted to PNG) of SizeX x SizeY cm; with one
		// size missing (-1) and KeepProportions, it follows from the image's proportions.
		string Picture(string file, bool jpeg, double sizeX, double sizeY, short scaleX, short scaleY, bool keep = true)
		{
			byte[] data = File.ReadAllBytes(file);
			int pw, ph;
			using (var ms = new MemoryStream(data))
			using (var img = System.Drawing.Image.FromStream(ms))
			{
				pw = img.Width; ph = img.Height;
				if (!jpeg)
				{
					using (var png = new MemoryStream()) { img.Save(png, System.Drawing.Imaging.ImageFormat.Png); data = png.ToArray(); }
				}
			}
			double natW = pw * 2.54 / 96, natH = ph * 2.54 / 96;
			if (sizeX <= 0 && sizeY <= 0) { sizeX = natW; sizeY = natH; }
			else if (sizeX <= 0) sizeX = keep ? sizeY * natW / natH : natW;
			else if (sizeY <= 0) sizeY = keep ? sizeX * natH / natW : natH;
			var sb = new StringBuilder("{\\pict").Append(jpeg ? "\\jpegblip" : "\\pngblip");
			sb.Append("\\picw").Append(pw).Append("\\pich").Append(ph).Append("\\picwgoal").Append(Tw(sizeX)).Append("\\pichgoal").Append(Tw(sizeY))
				.Append("\\picscalex").Append(scaleX).Append("\\picscaley").Append(scaleY).Append("\r\n");
			for (int i = 0; i < data.Length; i++)
			{
				sb.Append(data[i].ToString("x2"));
				if (i % 64 == 63) sb.Append("\r\n");
			}
			return sb.Append('}').ToString();
		}

		public object WriteImageC(string FileName, GrRtfEngineImageFormatConstants ImageFormat, GrRtfEngineImageSizeConstants ImageSizeType = 0, double SizeX = -1.0, double SizeY = -1.0, double RotateAngleDegrees = 0.0, bool KeepProportions = true, short ScaleX = 100, short ScaleY = 100)
		{
			if (ImageSizeType == GrRtfEngineImageSizeConstants.greimsImageSize_Twips) { SizeX = SizeX > 0 ? SizeX / TwipsPerCm : SizeX; SizeY = SizeY > 0 ? SizeY / TwipsPerCm : SizeY; }
			if (ImageSizeType == GrRtfEngineImageSizeConstants.greimsImageSize_Scale) SizeX = SizeY = -1;
			OpenPara();
			body.Append(Picture(FileName, ImageFormat == GrRtfEngineImageFormatConstants.greimfcImageFormat_JPG, SizeX, SizeY, ScaleX, ScaleY, KeepProportions));
			EndOpenPara();
			return null;
		}
	}
}
