/*
 * Converts typed values to and from XML text, both for streaming output through an XmlWriter and
 * for building and reading an XmlDocument tree, and loads and saves such documents, reporting
 * failures in a message box. The writing overloads share one rule: a value equal to its type's
 * empty state (a null or empty string, zero, false, DateTime.MinValue, a color whose ToArgb is 0,
 * a null image) is skipped unless alwaysAppend is true. The reading overloads mirror that rule by
 * returning a default when the attribute or child element is absent. Their parameterless wrappers
 * pass those same empty states as defaults, so a skipped value reads back unchanged. Text is
 * turned back into values through ConvertValue, and images travel as text made by
 * ConvertValue.ToHexText from ImageConverter bytes.
 */
using System;
using System.IO;
using System.Xml;
using System.Text;
using System.Windows.Forms;
using System.Drawing;

namespace Belsara.Utilitys
{
	/// <summary>
	/// Holds no fields; each member works only on the writer, element, document or path it is
	/// given. Overloads come in pairs: the form without alwaysAppend calls the form with it and
	/// passes false.
	/// </summary>
	public static class XmlTools
	{
		#region XML Writer:アトリビュート追加

		/// <summary>アトリビュートにインデックスを追加します。</summary>
		public static void WriteAttribute(XmlWriter writer, string name, string value) { WriteAttribute(writer, name, value, false); }
		/// <summary>アトリビュートにインデックスを追加します。</summary>
		public static void WriteAttribute(XmlWriter writer, string name, string value, bool alwaysAppend) {
			// A null or zero-length string counts as empty and is skipped. WriteAttributeString
			// only works while an element start tag is still open on the writer, that is after
			// WriteStartElement and before any content or child element, so these overloads must
			// be called right after the element is started.
			if ( (value != null && value.Length != 0) || alwaysAppend ) {
				writer.WriteAttributeString(name, value);
			}
		}

		/// <summary>アトリビュートにインデックスを追加します。</summary>
		public static void WriteAttribute(XmlWriter writer, string name, byte value) { WriteAttribute(writer, name, value, false); }
		/// <summary>アトリビュートにインデックスを追加します。</summary>
		public static void WriteAttribute(XmlWriter writer, string name, byte value, bool alwaysAppend) {
			// Zero is the skipped byte value, so an attribute holding 0 appears only with
			// alwaysAppend; GetAttributeValueByte returns 0 for the missing attribute, which keeps
			// the round trip intact.
			if ( value != 0 || alwaysAppend ) {
				writer.WriteAttributeString(name, value.ToString());
			}
		}

		/// <summary>アトリビュートにインデックスを追加します。</summary>
		public static void WriteAttribute(XmlWriter writer, string name, short value) { WriteAttribute(writer, name, value, false); }
		/// <summary>アトリビュートにインデックスを追加します。</summary>
		public static void WriteAttribute(XmlWriter writer, string name, short value, bool alwaysAppend) {
			// Same rule as the byte overload: 0 is omitted, and any other value, negative
			// included, is written as its decimal text, so -5 becomes "-5".
			if ( value != 0 || alwaysAppend ) {
				writer.WriteAttributeString(name, value.ToString());
			}
		}

		/// <summary>アトリビュートにインデックスを追加します。</summary>
		public static void WriteAttribute(XmlWriter writer, string name, int value) { WriteAttribute(writer, name, value, false); }
		/// <summary>アトリビュートにインデックスを追加します。</summary>
		public static void WriteAttribute(XmlWriter writer, string name, int value, bool alwaysAppend) {
			// Only 0 is skipped for int, so an attribute holding "0" can only come from a call
			// with alwaysAppend set.
			if ( value != 0 || alwaysAppend ) {
				writer.WriteAttributeString(name, value.ToString());
			}
		}

		/// <summary>アトリビュートにインデックスを追加します。</summary>
		public static void WriteAttribute(XmlWriter writer, string name, float value) { WriteAttribute(writer, name, value, false); }
		/// <summary>アトリビュートにインデックスを追加します。</summary>
		public static void WriteAttribute(XmlWriter writer, string name, float value, bool alwaysAppend) {
			// Both 0 and -0 compare equal to 0 and are skipped. Parameterless ToString formats
			// with the current culture, so 1.5 is written as "1.5" under a culture with a period
			// decimal separator and as "1,5" under one with a comma; reading it back depends on
			// ConvertValue.ToSingle and the culture at that time.
			if ( value != 0 || alwaysAppend ) {
				writer.WriteAttributeString(name, value.ToString());
			}
		}

		/// <summary>アトリビュートにインデックスを追加します。</summary>
		public static void WriteAttribute(XmlWriter writer, string name, double value) { WriteAttribute(writer, name, value, false); }
		/// <summary>アトリビュートにインデックスを追加します。</summary>
		public static void WriteAttribute(XmlWriter writer, string name, double value, bool alwaysAppend) {
			// Same culture-dependent formatting as the float overload; NaN compares unequal to 0,
			// so it is written rather than skipped.
			if ( value != 0 || alwaysAppend ) {
				writer.WriteAttributeString(name, value.ToString());
			}
		}

		/// <summary>アトリビュートにインデックスを追加します。</summary>
		public static void WriteAttribute(XmlWriter writer, string name, decimal value) { WriteAttribute(writer, name, value, false); }
		/// <summary>アトリビュートにインデックスを追加します。</summary>
		public static void WriteAttribute(XmlWriter writer, string name, decimal value, bool alwaysAppend) {
			// decimal keeps trailing zeros in its text, so 1.50m is written as "1.50" with the
			// culture's decimal separator, while 0.00m equals 0 and is skipped.
			if ( value != 0 || alwaysAppend ) {
				writer.WriteAttributeString(name, value.ToString());
			}
		}

		/// <summary>アトリビュートにインデックスを追加します。</summary>
		public static void WriteAttribute(XmlWriter writer, string name, bool value) { WriteAttribute(writer, name, value, false); }
		/// <summary>アトリビュートにインデックスを追加します。</summary>
		public static void WriteAttribute(XmlWriter writer, string name, bool value, bool alwaysAppend) {
			// Only true is written by default. bool.ToString gives "True" or "False" with a
			// capital letter, and that text is what the readers later hand to ConvertValue.ToBool.
			if ( value != false || alwaysAppend ) {
				writer.WriteAttributeString(name, value.ToString());
			}
		}

		/// <summary>アトリビュートにインデックスを追加します。</summary>
		public static void WriteAttribute(XmlWriter writer, string name, DateTime value) { WriteAttribute(writer, name, value, false); }
		/// <summary>アトリビュートに日付を追加します。</summary>
		public static void WriteAttribute(XmlWriter writer, string name, DateTime value, bool alwaysAppend) {
			// DateTime.MinValue is the empty date and is skipped. The custom format keeps whole
			// seconds only, so fractions of a second and the DateTimeKind are not stored. In a
			// custom format string '/' is replaced by the current culture's date separator and ':'
			// by its time separator, so the text can differ between cultures.
			if ( value != DateTime.MinValue || alwaysAppend ) {
				writer.WriteAttributeString(name, value.ToString("yyyy/MM/dd HH:mm:ss"));
			}
		}

		/// <summary>アトリビュートに色を追加します。</summary>
		public static void WriteAttribute(XmlWriter writer, string name, System.Drawing.Color value) { WriteAttribute(writer, name, value, false); }
		/// <summary>アトリビュートに色を追加します。</summary>
		public static void WriteAttribute(XmlWriter writer, string name, System.Drawing.Color value, bool alwaysAppend) {
			// ToArgb packs alpha, red, green and blue into one int, so Color.Empty and a fully
			// transparent black both give 0 and count as empty. Opaque white packs to 0xFFFFFFFF,
			// which as a signed int is written as "-1"; opaque black is written as "-16777216".
			if ( value.ToArgb() != 0 || alwaysAppend ) {
				// With alwaysAppend and a zero ARGB value, the attribute is written with an empty
				// string rather than "0".
				string str = "";
				if (value.ToArgb() != 0) {
					str = value.ToArgb().ToString();
				}
				writer.WriteAttributeString(name, str);
			}
		}

		#endregion //XML Writer:アトリビュート追加

		#region XML Writer:インデックス追加

		/// <summary>インデックスを追加します。</summary>
		public static void WriteElement(XmlWriter writer, string name, string value) { WriteElement(writer, name, value, false); }
		/// <summary>インデックスを追加します。</summary>
		public static void WriteElement(XmlWriter writer, string name, string value, bool alwaysAppend) {
			// Writes a complete element with the text as its content in one call, so unlike the
			// attribute overloads it needs no open start tag; if one is open, the writer closes it
			// before writing this child.
			if ( (value != null && value.Length != 0) || alwaysAppend ) {
				writer.WriteElementString(name, value);
			}
		}

		/// <summary>インデックスを追加します。</summary>
		public static void WriteElement(XmlWriter writer, string name, byte value) { WriteElement(writer, name, value, false); }
		/// <summary>インデックスを追加します。</summary>
		public static void WriteElement(XmlWriter writer, string name, byte value, bool alwaysAppend) {
			// The element overloads use the same skip rules as the attribute overloads. A skipped
			// value leaves no element at all, and GetElementValueByte then returns 0 because
			// ContainsChildElement finds nothing.
			if ( value != 0 || alwaysAppend ) {
				writer.WriteElementString(name, value.ToString());
			}
		}

		/// <summary>インデックスを追加します。</summary>
		public static void WriteElement(XmlWriter writer, string name, short value) { WriteElement(writer, name, value, false); }
		/// <summary>インデックスを追加します。</summary>
		public static void WriteElement(XmlWriter writer, string name, short value, bool alwaysAppend) {
			// A short of 0 produces no element unless alwaysAppend is set.
			if ( value != 0 || alwaysAppend ) {
				writer.WriteElementString(name, value.ToString());
			}
		}

		/// <summary>インデックスを追加します。</summary>
		public static void WriteElement(XmlWriter writer, string name, int value) { WriteElement(writer, name, value, false); }
		/// <summary>インデックスを追加します。</summary>
		public static void WriteElement(XmlWriter writer, string name, int value, bool alwaysAppend) {
			// Any nonzero int, negative included, becomes an element holding its decimal text.
			if ( value != 0 || alwaysAppend ) {
				writer.WriteElementString(name, value.ToString());
			}
		}

		/// <summary>インデックスを追加します。</summary>
		public static void WriteElement(XmlWriter writer, string name, float value) { WriteElement(writer, name, value, false); }
		/// <summary>インデックスを追加します。</summary>
		public static void WriteElement(XmlWriter writer, string name, float value, bool alwaysAppend) {
			// Formatting follows the current culture as in the float attribute overload; the
			// element text is read back through ConvertValue.ToSingle.
			if ( value != 0 || alwaysAppend ) {
				writer.WriteElementString(name, value.ToString());
			}
		}

		/// <summary>インデックスを追加します。</summary>
		public static void WriteElement(XmlWriter writer, string name, double value) { WriteElement(writer, name, value, false); }
		/// <summary>インデックスを追加します。</summary>
		public static void WriteElement(XmlWriter writer, string name, double value, bool alwaysAppend) {
			// NaN is written, since it compares unequal to 0; 0 and -0 are skipped.
			if ( value != 0 || alwaysAppend ) {
				writer.WriteElementString(name, value.ToString());
			}
		}

		/// <summary>インデックスを追加します。</summary>
		public static void WriteElement(XmlWriter writer, string name, decimal value) { WriteElement(writer, name, value, false); }
		/// <summary>インデックスを追加します。</summary>
		public static void WriteElement(XmlWriter writer, string name, decimal value, bool alwaysAppend) {
			if ( value != 0 || alwaysAppend ) {
				writer.WriteElementString(name, value.ToString());
			}
		}

		/// <summary>インデックスを追加します。</summary>
		public static void WriteElement(XmlWriter writer, string name, bool value) { WriteElement(writer, name, value, false); }
		/// <summary>インデックスを追加します。</summary>
		public static void WriteElement(XmlWriter writer, string name, bool value, bool alwaysAppend) {
			// A false value leaves no element, which GetElementValueBoolean reads back as false.
			if ( value != false || alwaysAppend ) {
				writer.WriteElementString(name, value.ToString());
			}
		}

		/// <summary>インデックスを追加します。</summary>
		public static void WriteElement(XmlWriter writer, string name, DateTime value) { WriteElement(writer, name, value, false); }
		/// <summary>インデックスを追加します。</summary>
		public static void WriteElement(XmlWriter writer, string name, DateTime value, bool alwaysAppend) {
			// Same seconds-only, culture-separated format as the DateTime attribute overload.
			if ( value != DateTime.MinValue || alwaysAppend ) {
				writer.WriteElementString(name, value.ToString("yyyy/MM/dd HH:mm:ss"));
			}
		}

		/// <summary>インデックスを追加します。</summary>
		public static void WriteElement(XmlWriter writer, string name, System.Drawing.Color value) { WriteElement(writer, name, value, false); }
		/// <summary>インデックスを追加します。</summary>
		public static void WriteElement(XmlWriter writer, string name, System.Drawing.Color value, bool alwaysAppend) {
			// A zero ARGB value written with alwaysAppend gives an empty element text, as in the
			// attribute overload. GetElementValue for Color parses element text with
			// ConvertValue.ToColor rather than the ToInt and FromArgb path the attribute reader
			// uses.
			if ( value.ToArgb() != 0 || alwaysAppend ) {
				string str = "";
				if (value.ToArgb() != 0) {
					str = value.ToArgb().ToString();
				}
				writer.WriteElementString(name, str);
			}
		}

		#endregion //XML Writer:インデックス追加



		#region XML DOM:ドキュメント操作



		/// <summary>XmlDocument を作成します。</summary>
		public static XmlDocument CreateXmlDocument() { return CreateXmlDocument(Encoding.UTF8); }
		/// <summary>XmlDocument を作成します。</summary>
		public static XmlDocument CreateXmlDocument(Encoding encoding) {
			// The document starts with only an XML declaration. A root element has to be appended
			// to the document directly, since every Append helper here takes an XmlElement parent.
			XmlDocument document = new XmlDocument();
			// WebName is the lower-case registered name of the encoding. Names containing "utf-"
			// are upper-cased, so UTF-8 appears as "UTF-8" in the declaration, while other names
			// such as "shift_jis" stay as WebName returns them.
			string encodingName = encoding.WebName;
			if (encodingName.ToLower().IndexOf("utf-") >= 0) {
				encodingName = encodingName.ToUpper();
			}
			// Standalone is null, so the declaration carries no standalone attribute.
			// XmlDocument.Save takes its output encoding from this declaration, so the encoding
			// chosen here decides how SaveXml writes the file.
			document.AppendChild(document.CreateXmlDeclaration("1.0", encodingName, null));
			return document;
		}



		/// <summary>指定した場所にファイルが書込可能かを返します。</summary>
		public static bool IsFileReadOnly(string filePath) {
			// Starts as true and becomes false only when File.OpenWrite succeeds, so any failure
			// to open reports the file as read-only, whether it comes from a read-only attribute,
			// missing permission, a lock or an invalid path. File.OpenWrite creates a missing
			// file, so a check on a new path leaves an empty file there and returns false.
			bool value = true;
			try {
				FileStream stream = File.OpenWrite(filePath);
				if (stream != null) {
					// The stream is closed at once because only the success of the open matters;
					// nothing is written, and OpenWrite does not truncate, so an existing file
					// keeps its content.
					stream.Close();
					value = false;
				}
			} catch {}
			return value;
		}

		/// <summary>指定したファイルからドキュメントを読み込みます。</summary>
		public static XmlDocument LoadXml(string filePath) {
			// Returns null in two cases: the file does not exist, and then no message is shown, or
			// loading fails, and then an error box shows first. Callers must check for null and
			// cannot tell the two cases apart from the return value.
			XmlDocument document = null;
			if (File.Exists(filePath)) {
				document = new XmlDocument();
				try {
					document.Load(filePath);
				} catch (Exception ex) {
					// The box title is Application.ProductName, and MessageBox.Show is modal, so a
					// failing load waits for the user to close the box before returning.
					string message = ex.Message + Environment.NewLine + Environment.NewLine + "ファイル名: '" + filePath + "'";
					MessageBox.Show(message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error);
					// The partly loaded document is dropped, so a file that fails to parse gives
					// null instead of an incomplete tree.
					document = null;
				}
			}
			return document;
		}

		/// <summary>XmlDocument を保存します。</summary>
		public static bool SaveXml(XmlDocument document, string filePath) { return SaveXml(document, filePath, false); }
		/// <summary>XmlDocument を保存します。</summary>
		public static bool SaveXml(XmlDocument document, string filePath, bool createFolder) {
			// Starts as true and becomes false only when folder creation or Save throws. Every
			// such failure is shown in an error box with the path, so callers get false and never
			// see the exception.
			bool value = true;
			try {
				// The folder is created only on request. Path.GetDirectoryName returns an empty
				// string for a bare file name, and no folder is created in that case, so the file
				// is saved in the current folder.
				if (createFolder) {
					string dir = Path.GetDirectoryName(filePath);
					if (!string.IsNullOrEmpty(dir) && !Directory.Exists(dir)) {
						Directory.CreateDirectory(dir);
					}
				}
				// Save writes the whole document, declaration included, and replaces any existing
				// file at the path.
				document.Save(filePath);
			} catch (Exception ex) {
				// Same message layout as LoadXml: the exception text, a blank line, then the file
				// name label and the quoted path.
				string message = ex.Message + Environment.NewLine + Environment.NewLine + "ファイル名: '" + filePath + "'";
				MessageBox.Show(message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error);
				value = false;
			}
			return value;
		}



		/// <summary>XmlElement 配下のインデックスを検索します。</summary>
		public static bool ContainsChildElement(XmlElement parent, string name) {
			// Looks only at direct children, not deeper descendants, and passes over text,
			// comments and other non-element nodes. Name is the qualified name, so a child written
			// as "p:item" matches "p:item" but not "item". The loop stops at the first match.
			bool value = false;
			foreach (XmlNode node in parent.ChildNodes) {
				XmlElement element = node as XmlElement;
				if (element != null && element.Name == name) {
					value = true;
					break;
				}
			}
			return value;
		}

		/// <summary>XmlElement 配下のアトリビュートを検索します。</summary>
		public static bool ContainsAttribute(XmlElement element, string name) {
			// GetAttributeNode returns null only when the attribute is absent, so an attribute
			// present with an empty value still counts as contained.
			return ( element.GetAttributeNode(name) != null ? true : false );
		}



		/// <summary>Image を XML に格納する文字列に変換します。</summary>
		public static string ImageToXmlText(Image image) {
			string hexText = null;
			// The conversion runs on the object returned by SerializeTools.Deserialize of the
			// serialized image, and the using block disposes that object once its bytes are taken.
			// This method disposes nothing else, so the caller keeps ownership of the image passed
			// in.
			using (Image image2 = (Image) SerializeTools.Deserialize(SerializeTools.Serialize(image))) {
				ImageConverter converter = new ImageConverter();
				// ImageConverter.ConvertTo with byte[] yields the encoded image bytes.
				// XmlTextToImage reverses the whole path with ConvertValue.ToBytes followed by
				// ImageConverter.ConvertFrom.
				byte[] buffer = (byte[]) converter.ConvertTo(image2, typeof(byte[]));
				hexText = ConvertValue.ToHexText(buffer);
			}
			return hexText;
		}

		/// <summary>XML から読み込んだ文字列を Image に変換します。</summary>
		public static Image XmlTextToImage(string xmlText) {
			ImageConverter converter = new ImageConverter();
			Image image = null;
			try {
				// Any exception from ConvertValue.ToBytes or ImageConverter is swallowed, so text
				// that cannot be decoded gives null rather than an error; a result that is not an
				// Image also gives null through the as cast.
				image = converter.ConvertFrom(ConvertValue.ToBytes(xmlText)) as Image;
			} catch {}
			return image;
		}

		

		/// <summary>指定したアトリビュートに設定されている値を取得します。</summary>
		public static string GetAttributeValueString(XmlElement parent, string name) { return GetAttributeValue(parent, name, ""); }
		/// <summary>指定したアトリビュートに設定されている値を取得します。</summary>
		public static byte GetAttributeValueByte(XmlElement parent, string name) { return GetAttributeValue(parent, name, (byte) 0); }
		/// <summary>指定したアトリビュートに設定されている値を取得します。</summary>
		public static short GetAttributeValueShort(XmlElement parent, string name) { return GetAttributeValue(parent, name, (short) 0); }
		/// <summary>指定したアトリビュートに設定されている値を取得します。</summary>
		public static int GetAttributeValueInteger(XmlElement parent, string name) { return GetAttributeValue(parent, name, 0); }
		/// <summary>指定したアトリビュートに設定されている値を取得します。</summary>
		public static float GetAttributeValueSingle(XmlElement parent, string name) { return GetAttributeValue(parent, name, (float) 0); }
		/// <summary>指定したアトリビュートに設定されている値を取得します。</summary>
		public static double GetAttributeValueDouble(XmlElement parent, string name) { return GetAttributeValue(parent, name, (double) 0); }
		/// <summary>指定したアトリビュートに設定されている値を取得します。</summary>
		public static decimal GetAttributeValueDecimal(XmlElement parent, string name) { return GetAttributeValue(parent, name, (decimal) 0); }
		/// <summary>指定したアトリビュートに設定されている値を取得します。</summary>
		public static bool GetAttributeValueBoolean(XmlElement parent, string name) { return GetAttributeValue(parent, name, false); }
		/// <summary>指定したアトリビュートに設定されている値を取得します。</summary>
		public static DateTime GetAttributeValueDate(XmlElement parent, string name) { return GetAttributeValue(parent, name, DateTime.MinValue); }
		/// <summary>指定したアトリビュートに設定されている値を取得します。</summary>
		public static Color GetAttributeValueColor(XmlElement parent, string name) { return GetAttributeValue(parent, name, Color.Empty); }
		/// <summary>指定したアトリビュートに設定されている値を取得します。</summary>
		public static string GetAttributeValue(XmlElement element, string name, string defaultValue) {
			// The default is returned only when the attribute is missing; a present but empty
			// attribute returns the empty string, not defaultValue.
			string value = defaultValue;
			XmlAttribute attr = element.GetAttributeNode(name);
			if (attr != null) {
				value = attr.Value;
			}
			return value;
		}
		/// <summary>指定したアトリビュートに設定されている値を取得します。</summary>
		public static byte GetAttributeValue(XmlElement element, string name, byte defaultValue) {
			// Once the attribute exists, its text goes to ConvertValue.ToByte and defaultValue is
			// no longer used, so an empty or unreadable value yields whatever ToByte returns for
			// it.
			byte value = defaultValue;
			XmlAttribute attr = element.GetAttributeNode(name);
			if (attr != null) {
				value = ConvertValue.ToByte(attr.Value);
			}
			return value;
		}
		/// <summary>指定したアトリビュートに設定されている値を取得します。</summary>
		public static short GetAttributeValue(XmlElement element, string name, short defaultValue) {
			short value = defaultValue;
			XmlAttribute attr = element.GetAttributeNode(name);
			if (attr != null) {
				value = ConvertValue.ToShort(attr.Value);
			}
			return value;
		}
		/// <summary>指定したアトリビュートに設定されている値を取得します。</summary>
		public static int GetAttributeValue(XmlElement element, string name, int defaultValue) {
			// With defaultValue 7, a missing attribute gives 7, while a present attribute gives
			// ConvertValue.ToInt's result for its text, even when that text is empty.
			int value = defaultValue;
			XmlAttribute attr = element.GetAttributeNode(name);
			if (attr != null) {
				value = ConvertValue.ToInt(attr.Value);
			}
			return value;
		}
		/// <summary>指定したアトリビュートに設定されている値を取得します。</summary>
		public static float GetAttributeValue(XmlElement element, string name, float defaultValue) {
			float value = defaultValue;
			XmlAttribute attr = element.GetAttributeNode(name);
			if (attr != null) {
				// The text was written with the culture current at write time; whether it parses
				// back depends on ConvertValue.ToSingle and the culture at read time.
				value = ConvertValue.ToSingle(attr.Value);
			}
			return value;
		}
		/// <summary>指定したアトリビュートに設定されている値を取得します。</summary>
		public static double GetAttributeValue(XmlElement element, string name, double defaultValue) {
			double value = defaultValue;
			XmlAttribute attr = element.GetAttributeNode(name);
			if (attr != null) {
				value = ConvertValue.ToDouble(attr.Value);
			}
			return value;
		}
		/// <summary>指定したアトリビュートに設定されている値を取得します。</summary>
		public static decimal GetAttributeValue(XmlElement element, string name, decimal defaultValue) {
			decimal value = defaultValue;
			XmlAttribute attr = element.GetAttributeNode(name);
			if (attr != null) {
				value = ConvertValue.ToDecimal(attr.Value);
			}
			return value;
		}
		/// <summary>指定したアトリビュートに設定されている値を取得します。</summary>
		public static bool GetAttributeValue(XmlElement element, string name, bool defaultValue) {
			bool value = defaultValue;
			XmlAttribute attr = element.GetAttributeNode(name);
			if (attr != null) {
				// Values written by this class are "True" or "False"; the text is passed to
				// ConvertValue.ToBool as stored.
				value = ConvertValue.ToBool(attr.Value);
			}
			return value;
		}
		/// <summary>指定したアトリビュートに設定されている値を取得します。</summary>
		public static DateTime GetAttributeValue(XmlElement element, string name, DateTime defaultValue) {
			DateTime value = defaultValue;
			XmlAttribute attr = element.GetAttributeNode(name);
			if (attr != null) {
				// Dates are written as yyyy/MM/dd HH:mm:ss with culture separators; parsing that
				// text is left to ConvertValue.ToDate.
				value = ConvertValue.ToDate(attr.Value);
			}
			return value;
		}
		/// <summary>指定したアトリビュートに設定されている値を取得します。</summary>
		public static Color GetAttributeValue(XmlElement element, string name, Color defaultValue) {
			Color value = defaultValue;
			XmlAttribute attr = element.GetAttributeNode(name);
			if (attr != null) {
				// A stored 0 becomes Color.Empty, matching how the writers treat Color.Empty; an
				// empty attribute also ends here if ConvertValue.ToInt gives 0 for it.
				int num = ConvertValue.ToInt(attr.Value);
				if (num == 0) {
					value = Color.Empty;
				} else {
					// Color.FromArgb unpacks the int, so -16777216 gives opaque black. The result
					// has the same ARGB as the written color but is not a named color, so it does
					// not compare equal to Color.Black with ==; compare with ToArgb instead.
					value = Color.FromArgb(num);
				}
			}
			return value;
		}

		/// <summary>指定したインデックスを取得します。</summary>
		public static XmlElement GetChildElement(XmlElement parent, string name) {
			// Walks the direct children the same way as ContainsChildElement, but returns the
			// first element whose qualified name matches, or null when there is none.
			XmlElement child = null;
			foreach (XmlNode node in parent.ChildNodes) {
				XmlElement element = node as XmlElement;
				if (element != null && element.Name == name) {
					child = element;
					break;
				}
			}
			return child;
		}

		/// <summary>指定したインデックスに設定されている値を取得します。</summary>
		public static string GetElementValueString(XmlElement parent, string name) { return GetElementValue(parent, name, ""); }
		/// <summary>指定したインデックスに設定されている値を取得します。</summary>
		public static byte GetElementValueByte(XmlElement parent, string name) { return GetElementValue(parent, name, (byte) 0); }
		/// <summary>指定したインデックスに設定されている値を取得します。</summary>
		public static short GetElementValueShort(XmlElement parent, string name) { return GetElementValue(parent, name, (short) 0); }
		/// <summary>指定したインデックスに設定されている値を取得します。</summary>
		public static int GetElementValueInteger(XmlElement parent, string name) { return GetElementValue(parent, name, 0); }
		/// <summary>指定したインデックスに設定されている値を取得します。</summary>
		public static float GetElementValueSingle(XmlElement parent, string name) { return GetElementValue(parent, name, (float) 0); }
		/// <summary>指定したインデックスに設定されている値を取得します。</summary>
		public static double GetElementValueDouble(XmlElement parent, string name) { return GetElementValue(parent, name, (double) 0); }
		/// <summary>指定したインデックスに設定されている値を取得します。</summary>
		public static decimal GetElementValueDecimal(XmlElement parent, string name) { return GetElementValue(parent, name, (decimal) 0); }
		/// <summary>指定したインデックスに設定されている値を取得します。</summary>
		public static bool GetElementValueBoolean(XmlElement parent, string name) { return GetElementValue(parent, name, false); }
		/// <summary>指定したインデックスに設定されている値を取得します。</summary>
		public static DateTime GetElementValueDate(XmlElement parent, string name) { return GetElementValue(parent, name, DateTime.MinValue); }
		/// <summary>指定したインデックスに設定されている値を取得します。</summary>
		public static Color GetElementValueColor(XmlElement parent, string name) { return GetElementValue(parent, name, Color.Empty); }
		/// <summary>指定したインデックスに設定されている値を取得します。</summary>
		public static Image GetElementValueImage(XmlElement parent, string name) {
			Image value = null;
			// A missing child element gives null without trying to decode anything.
			if (ContainsChildElement(parent, name)) {
				try {
					// parent[name] is the XmlNode indexer, which returns the first child element
					// with that name, the one ContainsChildElement found, so it is not null here.
					// The extra catch means a failure anywhere while decoding gives null.
					value = XmlTextToImage(parent[name].InnerText);
				} catch {}
			}
			return value;
		}

		/// <summary>指定したインデックスに設定されている値を取得します。</summary>
		public static string GetElementValue(XmlElement parent, string name, string defaultValue) {
			// InnerText concatenates all text below the element, so an element with nested
			// children returns their text run together; an empty element returns "", not
			// defaultValue.
			string value = defaultValue;
			if (ContainsChildElement(parent, name)) {
				value = parent[name].InnerText;
			}
			return value;
		}
		/// <summary>指定したインデックスに設定されている値を取得します。</summary>
		public static byte GetElementValue(XmlElement parent, string name, byte defaultValue) {
			// As with attributes, the default applies only when the child element is missing; once
			// found, the result is whatever ConvertValue.ToByte makes of its text.
			byte value = defaultValue;
			if (ContainsChildElement(parent, name)) {
				value = ConvertValue.ToByte(parent[name].InnerText);
			}
			return value;
		}
		/// <summary>指定したインデックスに設定されている値を取得します。</summary>
		public static short GetElementValue(XmlElement parent, string name, short defaultValue) {
			short value = defaultValue;
			if (ContainsChildElement(parent, name)) {
				value = ConvertValue.ToShort(parent[name].InnerText);
			}
			return value;
		}
		/// <summary>指定したインデックスに設定されている値を取得します。</summary>
		public static int GetElementValue(XmlElement parent, string name, int defaultValue) {
			int value = defaultValue;
			if (ContainsChildElement(parent, name)) {
				// Only the first child element named name is read; later siblings with the same
				// name are ignored.
				value = ConvertValue.ToInt(parent[name].InnerText);
			}
			return value;
		}
		/// <summary>指定したインデックスに設定されている値を取得します。</summary>
		public static float GetElementValue(XmlElement parent, string name, float defaultValue) {
			float value = defaultValue;
			if (ContainsChildElement(parent, name)) {
				value = ConvertValue.ToSingle(parent[name].InnerText);
			}
			return value;
		}
		/// <summary>指定したインデックスに設定されている値を取得します。</summary>
		public static double GetElementValue(XmlElement parent, string name, double defaultValue) {
			double value = defaultValue;
			if (ContainsChildElement(parent, name)) {
				value = ConvertValue.ToDouble(parent[name].InnerText);
			}
			return value;
		}
		/// <summary>指定したインデックスに設定されている値を取得します。</summary>
		public static decimal GetElementValue(XmlElement parent, string name, decimal defaultValue) {
			decimal value = defaultValue;
			if (ContainsChildElement(parent, name)) {
				value = ConvertValue.ToDecimal(parent[name].InnerText);
			}
			return value;
		}
		/// <summary>指定したインデックスに設定されている値を取得します。</summary>
		public static bool GetElementValue(XmlElement parent, string name, bool defaultValue) {
			bool value = defaultValue;
			if (ContainsChildElement(parent, name)) {
				value = ConvertValue.ToBool(parent[name].InnerText);
			}
			return value;
		}
		/// <summary>指定したインデックスに設定されている値を取得します。</summary>
		public static DateTime GetElementValue(XmlElement parent, string name, DateTime defaultValue) {
			DateTime value = defaultValue;
			if (ContainsChildElement(parent, name)) {
				value = ConvertValue.ToDate(parent[name].InnerText);
			}
			return value;
		}
		/// <summary>指定したインデックスに設定されている値を取得します。</summary>
		public static Color GetElementValue(XmlElement parent, string name, Color defaultValue) {
			Color value = defaultValue;
			if (ContainsChildElement(parent, name)) {
				// The element text goes to ConvertValue.ToColor, including a stored "0".
				// AppendElement for Color writes ARGB numbers as text, so that is what ToColor
				// receives for elements built here.
				value = ConvertValue.ToColor(parent[name].InnerText);
			}
			return value;
		}



		/// <summary>アトリビュートをエレメントのアトリビュートに追加します。</summary>
		public static XmlAttribute AppendAttribute(XmlElement element, string name) {
			// The attribute is created by the element's own document, which insertion into its
			// collection requires. XmlAttributeCollection.Append replaces an existing attribute of
			// the same name, so two calls with one name leave a single attribute holding the later
			// value.
			XmlAttribute attr = element.OwnerDocument.CreateAttribute(name);
			element.Attributes.Append(attr);
			return attr;
		}

		/// <summary>アトリビュートをエレメントのアトリビュートに追加します。</summary>
		public static XmlAttribute AppendAttribute(XmlElement element, string name, string value) { return AppendAttribute(element, name, value, false); }
		/// <summary>アトリビュートをエレメントのアトリビュートに追加します。</summary>
		public static XmlAttribute AppendAttribute(XmlElement element, string name, string value, bool alwaysAppend) {
			XmlAttribute attr = null;
			// Returns null when the value is skipped, so callers must check the result before
			// using it.
			if ( (value != null && value.Length != 0) || alwaysAppend ) {
				attr = AppendAttribute(element, name);
				attr.Value = value;
			}
			return attr;
		}

		/// <summary>アトリビュートをエレメントのアトリビュートに追加します。</summary>
		public static XmlAttribute AppendAttribute(XmlElement element, string name, byte value) { return AppendAttribute(element, name, value, false); }
		/// <summary>アトリビュートをエレメントのアトリビュートに追加します。</summary>
		public static XmlAttribute AppendAttribute(XmlElement element, string name, byte value, bool alwaysAppend) {
			XmlAttribute attr = null;
			// Unlike the XmlWriter overloads, these set a value on an attribute of an existing
			// element, so they can be called at any time after the element exists and in any
			// order.
			if ( value != 0 || alwaysAppend ) {
				attr = AppendAttribute(element, name);
				attr.Value = value.ToString();
			}
			return attr;
		}

		/// <summary>アトリビュートをエレメントのアトリビュートに追加します。</summary>
		public static XmlAttribute AppendAttribute(XmlElement element, string name, short value) { return AppendAttribute(element, name, value, false); }
		/// <summary>アトリビュートをエレメントのアトリビュートに追加します。</summary>
		public static XmlAttribute AppendAttribute(XmlElement element, string name, short value, bool alwaysAppend) {
			XmlAttribute attr = null;
			if ( value != 0 || alwaysAppend ) {
				attr = AppendAttribute(element, name);
				attr.Value = value.ToString();
			}
			return attr;
		}

		/// <summary>アトリビュートをエレメントのアトリビュートに追加します。</summary>
		public static XmlAttribute AppendAttribute(XmlElement element, string name, int value) { return AppendAttribute(element, name, value, false); }
		/// <summary>アトリビュートをエレメントのアトリビュートに追加します。</summary>
		public static XmlAttribute AppendAttribute(XmlElement element, string name, int value, bool alwaysAppend) {
			XmlAttribute attr = null;
			if ( value != 0 || alwaysAppend ) {
				attr = AppendAttribute(element, name);
				attr.Value = value.ToString();
			}
			return attr;
		}

		/// <summary>アトリビュートをエレメントのアトリビュートに追加します。</summary>
		public static XmlAttribute AppendAttribute(XmlElement element, string name, float value) { return AppendAttribute(element, name, value, false); }
		/// <summary>アトリビュートをエレメントのアトリビュートに追加します。</summary>
		public static XmlAttribute AppendAttribute(XmlElement element, string name, float value, bool alwaysAppend) {
			XmlAttribute attr = null;
			if ( value != 0 || alwaysAppend ) {
				attr = AppendAttribute(element, name);
				attr.Value = value.ToString();
			}
			return attr;
		}

		/// <summary>アトリビュートをエレメントのアトリビュートに追加します。</summary>
		public static XmlAttribute AppendAttribute(XmlElement element, string name, double value) { return AppendAttribute(element, name, value, false); }
		/// <summary>アトリビュートをエレメントのアトリビュートに追加します。</summary>
		public static XmlAttribute AppendAttribute(XmlElement element, string name, double value, bool alwaysAppend) {
			XmlAttribute attr = null;
			if ( value != 0 || alwaysAppend ) {
				attr = AppendAttribute(element, name);
				// Formatting is the same current-culture ToString as in the XmlWriter overloads.
				attr.Value = value.ToString();
			}
			return attr;
		}

		/// <summary>アトリビュートをエレメントのアトリビュートに追加します。</summary>
		public static XmlAttribute AppendAttribute(XmlElement element, string name, decimal value) { return AppendAttribute(element, name, value, false); }
		/// <summary>アトリビュートをエレメントのアトリビュートに追加します。</summary>
		public static XmlAttribute AppendAttribute(XmlElement element, string name, decimal value, bool alwaysAppend) {
			XmlAttribute attr = null;
			if ( value != 0 || alwaysAppend ) {
				attr = AppendAttribute(element, name);
				attr.Value = value.ToString();
			}
			return attr;
		}

		/// <summary>アトリビュートをエレメントのアトリビュートに追加します。</summary>
		public static XmlAttribute AppendAttribute(XmlElement element, string name, bool value) { return AppendAttribute(element, name, value, false); }
		/// <summary>アトリビュートをエレメントのアトリビュートに追加します。</summary>
		public static XmlAttribute AppendAttribute(XmlElement element, string name, bool value, bool alwaysAppend) {
			XmlAttribute attr = null;
			if ( value != false || alwaysAppend ) {
				attr = AppendAttribute(element, name);
				attr.Value = value.ToString();
			}
			return attr;
		}

		/// <summary>アトリビュートをエレメントのアトリビュートに追加します。</summary>
		public static XmlAttribute AppendAttribute(XmlElement element, string name, DateTime value) { return AppendAttribute(element, name, value, false); }
		/// <summary>アトリビュートをエレメントのアトリビュートに追加します。</summary>
		public static XmlAttribute AppendAttribute(XmlElement element, string name, DateTime value, bool alwaysAppend) {
			XmlAttribute attr = null;
			if ( value != DateTime.MinValue || alwaysAppend ) {
				attr = AppendAttribute(element, name);
				// Same seconds-only format as the DateTime writer overloads, so reading it back
				// goes through ConvertValue.ToDate.
				attr.Value = value.ToString("yyyy/MM/dd HH:mm:ss");
			}
			return attr;
		}

		/// <summary>アトリビュートをエレメントのアトリビュートに追加します。</summary>
		public static XmlAttribute AppendAttribute(XmlElement element, string name, System.Drawing.Color value) { return AppendAttribute(element, name, value, false); }
		/// <summary>アトリビュートをエレメントのアトリビュートに追加します。</summary>
		public static XmlAttribute AppendAttribute(XmlElement element, string name, System.Drawing.Color value, bool alwaysAppend) {
			XmlAttribute attr = null;
			// A zero ARGB value with alwaysAppend yields an attribute with an empty value;
			// GetAttributeValue for Color reads that back as Color.Empty only if
			// ConvertValue.ToInt gives 0 for "".
			if ( value.ToArgb() != 0 || alwaysAppend ) {
				attr = AppendAttribute(element, name);
				string str = "";
				if (value.ToArgb() != 0) {
					str = value.ToArgb().ToString();
				}
				attr.Value = str;
			}
			return attr;
		}



		/// <summary>インデックスをエレメントのインデックスに追加します。</summary>
		public static void AppendElementIsChild(XmlElement parent, XmlElement child) {
			// An element with neither attributes nor child nodes is not attached, so a child
			// filled with the skipping Append overloads is dropped when every value in it was
			// empty. The child must come from parent.OwnerDocument.CreateElement and must not be
			// attached yet, since AppendElement would already have added it; a node from another
			// document makes AppendChild throw.
			if (child.Attributes.Count != 0 || child.ChildNodes.Count != 0) {
				parent.AppendChild(child);
			}
		}

		/// <summary>インデックスをエレメントのインデックスに追加します。</summary>
		public static XmlElement AppendElement(XmlElement parent, string name) {
			// The new element goes after any existing children, so repeated calls keep the call
			// order in the output.
			XmlElement element = parent.OwnerDocument.CreateElement(name);
			parent.AppendChild(element);
			return element;
		}

		/// <summary>インデックスをエレメントのインデックスに追加します。</summary>
		public static XmlElement AppendElement(XmlElement parent, string name, string value) { return AppendElement(parent, name, value, false); }
		/// <summary>インデックスをエレメントのインデックスに追加します。</summary>
		public static XmlElement AppendElement(XmlElement parent, string name, string value, bool alwaysAppend) {
			XmlElement element = null;
			// Returns null when skipped; with alwaysAppend an empty or null value still creates
			// and attaches the element.
			if ( (value != null && value.Length != 0) || alwaysAppend ) {
				element = AppendElement(parent, name);
				element.InnerText = value;
			}
			return element;
		}

		/// <summary>インデックスをエレメントのインデックスに追加します。</summary>
		public static XmlElement AppendElement(XmlElement parent, string name, byte value) { return AppendElement(parent, name, value, false); }
		/// <summary>インデックスをエレメントのインデックスに追加します。</summary>
		public static XmlElement AppendElement(XmlElement parent, string name, byte value, bool alwaysAppend) {
			XmlElement element = null;
			if ( value != 0 || alwaysAppend ) {
				// Each typed overload builds the element through AppendElement(parent, name), so
				// it is already attached to parent before its text is set.
				element = AppendElement(parent, name);
				element.InnerText = value.ToString();
			}
			return element;
		}

		/// <summary>インデックスをエレメントのインデックスに追加します。</summary>
		public static XmlElement AppendElement(XmlElement parent, string name, short value) { return AppendElement(parent, name, value, false); }
		/// <summary>インデックスをエレメントのインデックスに追加します。</summary>
		public static XmlElement AppendElement(XmlElement parent, string name, short value, bool alwaysAppend) {
			XmlElement element = null;
			if ( value != 0 || alwaysAppend ) {
				element = AppendElement(parent, name);
				element.InnerText = value.ToString();
			}
			return element;
		}

		/// <summary>インデックスをエレメントのインデックスに追加します。</summary>
		public static XmlElement AppendElement(XmlElement parent, string name, int value) { return AppendElement(parent, name, value, false); }
		/// <summary>インデックスをエレメントのインデックスに追加します。</summary>
		public static XmlElement AppendElement(XmlElement parent, string name, int value, bool alwaysAppend) {
			XmlElement element = null;
			if ( value != 0 || alwaysAppend ) {
				element = AppendElement(parent, name);
				element.InnerText = value.ToString();
			}
			return element;
		}

		/// <summary>インデックスをエレメントのインデックスに追加します。</summary>
		public static XmlElement AppendElement(XmlElement parent, string name, float value) { return AppendElement(parent, name, value, false); }
		/// <summary>インデックスをエレメントのインデックスに追加します。</summary>
		public static XmlElement AppendElement(XmlElement parent, string name, float value, bool alwaysAppend) {
			XmlElement element = null;
			if ( value != 0 || alwaysAppend ) {
				element = AppendElement(parent, name);
				element.InnerText = value.ToString();
			}
			return element;
		}

		/// <summary>インデックスをエレメントのインデックスに追加します。</summary>
		public static XmlElement AppendElement(XmlElement parent, string name, double value) { return AppendElement(parent, name, value, false); }
		/// <summary>インデックスをエレメントのインデックスに追加します。</summary>
		public static XmlElement AppendElement(XmlElement parent, string name, double value, bool alwaysAppend) {
			XmlElement element = null;
			if ( value != 0 || alwaysAppend ) {
				element = AppendElement(parent, name);
				element.InnerText = value.ToString();
			}
			return element;
		}

		/// <summary>インデックスをエレメントのインデックスに追加します。</summary>
		public static XmlElement AppendElement(XmlElement parent, string name, decimal value) { return AppendElement(parent, name, value, false); }
		/// <summary>インデックスをエレメントのインデックスに追加します。</summary>
		public static XmlElement AppendElement(XmlElement parent, string name, decimal value, bool alwaysAppend) {
			XmlElement element = null;
			if ( value != 0 || alwaysAppend ) {
				element = AppendElement(parent, name);
				element.InnerText = value.ToString();
			}
			return element;
		}

		/// <summary>インデックスをエレメントのインデックスに追加します。</summary>
		public static XmlElement AppendElement(XmlElement parent, string name, bool value) { return AppendElement(parent, name, value, false); }
		/// <summary>インデックスをエレメントのインデックスに追加します。</summary>
		public static XmlElement AppendElement(XmlElement parent, string name, bool value, bool alwaysAppend) {
			XmlElement element = null;
			if ( value != false || alwaysAppend ) {
				element = AppendElement(parent, name);
				element.InnerText = value.ToString();
			}
			return element;
		}

		/// <summary>インデックスをエレメントのインデックスに追加します。</summary>
		public static XmlElement AppendElement(XmlElement parent, string name, DateTime value) { return AppendElement(parent, name, value, false); }
		/// <summary>インデックスをエレメントのインデックスに追加します。</summary>
		public static XmlElement AppendElement(XmlElement parent, string name, DateTime value, bool alwaysAppend) {
			XmlElement element = null;
			if ( value != DateTime.MinValue || alwaysAppend ) {
				element = AppendElement(parent, name);
				element.InnerText = value.ToString("yyyy/MM/dd HH:mm:ss");
			}
			return element;
		}

		/// <summary>インデックスをエレメントのインデックスに追加します。</summary>
		public static XmlElement AppendElement(XmlElement parent, string name, System.Drawing.Color value) { return AppendElement(parent, name, value, false); }
		/// <summary>インデックスをエレメントのインデックスに追加します。</summary>
		public static XmlElement AppendElement(XmlElement parent, string name, System.Drawing.Color value, bool alwaysAppend) {
			XmlElement element = null;
			// Unlike the attribute and XmlWriter overloads, a zero ARGB value written with
			// alwaysAppend becomes the text "0" rather than an empty string.
			if ( value.ToArgb() != 0 || alwaysAppend ) {
				element = AppendElement(parent, name);
				element.InnerText = value.ToArgb().ToString();
			}
			return element;
		}

		/// <summary>インデックスをエレメントのインデックスに追加します。</summary>
		public static XmlElement AppendElement(XmlElement parent, string name, Image value) { return AppendElement(parent, name, value, false); }
		/// <summary>インデックスをエレメントのインデックスに追加します。</summary>
		public static XmlElement AppendElement(XmlElement parent, string name, Image value, bool alwaysAppend) {
			XmlElement element = null;
			// A null image is skipped by default; the element text is the ImageToXmlText encoding,
			// which GetElementValueImage reverses.
			if ( value != null || alwaysAppend ) {
				element = AppendElement(parent, name);
				// The element is attached before the image is converted, so an exception thrown
				// during conversion leaves an empty element already under parent.
				element.InnerText = ImageToXmlText(value);
			}
			return element;
		}

		#endregion //XML DOM:ドキュメント操作
	}
}
