/*
 * Adds a free Text and Note string to int-keyed items, both starting as empty strings. The setters
 * mark the item unsaved. Import, LoadXml, AppendXml and WriteXmlAttribute each run the base
 * version first, so Key is handled before Text and Note. GetUniqueText hands the uniqueness search
 * to the owning collection.
 */
using System;
using System.Xml;
using Belsara.Utilitys;

namespace Belsara.BaseCollections
{
	[Serializable]
	public abstract class DataCountKeyObjectItemBase<TCollection, TItem>: CountKeyObjectItemBase<TCollection, TItem>
		where TCollection : DataCountKeyCollectionBase<TCollection, TItem>
		where TItem : DataCountKeyObjectItemBase<TCollection, TItem> {

		#region プロパティとメソッド
		protected string _text = "";
		protected string _note = "";

		public DataCountKeyObjectItemBase( TCollection ownerCollection, int key ): base( ownerCollection, key ) { }

		/// <summary>
		/// The displayed form is the text, not the key.
		/// </summary>
		public override string ToString() {
			return(_text);
		}

		public virtual string Text {
			get { return(_text); }
			set {
				// Only a real change clears the saved flag, so assigning the same string leaves
				// Saved as it was.
				if ( _text != value ) {
					_text = value;
					_saved = false;
				}
			}
		}

		public virtual string Note {
			get { return(_note); }
			set {
				if ( _note != value ) {
					_note = value;
					_saved = false;
				}
			}
		}

		/// <summary>
		/// With no owner the prefix comes back unchanged; otherwise the owner collection chooses
		/// the name.
		/// </summary>
		public virtual string GetUniqueText( string prefixText ) {
			string unique = prefixText;
			if ( _ownerCollection != null ) {
				unique = _ownerCollection.GetUniqueText( prefixText );
			}
			return(unique);
		}

		public override void Import( TItem item ) {
			base.Import( item );

			// Fields are set directly, not through the setters, so the saved flag copied by
			// base.Import is not cleared again.
			_text = item._text;
			_note = item._note;
		}

		override public void LoadXml( XmlElement parent, XmlIOArgs args ) {
			base.LoadXml( parent, args );

			// The base call has already read the Key attribute from the same element.
			_text = XmlTools.GetAttributeValueString( parent, "Text" );
			_note = XmlTools.GetAttributeValueString( parent, "Note" );
		}

		override public void AppendXml( XmlElement parent, XmlIOArgs args ) {
			base.AppendXml( parent, args );

			XmlTools.AppendAttribute( parent, "Text", _text );
			XmlTools.AppendAttribute( parent, "Note", _note );
		}

		override public void WriteXmlAttribute( XmlWriter writer, XmlIOArgs args ) {
			base.WriteXmlAttribute( writer, args );

			XmlTools.WriteAttribute( writer, "Text", _text );
			XmlTools.WriteAttribute( writer, "Note", _note );
		}
		#endregion
	}
}
