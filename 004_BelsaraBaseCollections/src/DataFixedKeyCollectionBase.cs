/*
 * Lets a caller create an item and set its text in one call. It also finds items by their text and
 * derives a text that no item uses yet.
 */
using System;
using System.Drawing;
using Belsara.Utilitys;

namespace Belsara.BaseCollections
{
	[Serializable]
	public abstract class DataFixedKeyCollectionBase<TCollection, TKey, TItem>: FixedKeyCollectionBase<TCollection, TKey, TItem>
		where TCollection : DataFixedKeyCollectionBase<TCollection, TKey, TItem>
		where TKey : struct
		where TItem : DataFixedKeyObjectItemBase<TCollection, TKey, TItem> {

		#region プロパティとメソッド
		/// <summary>
		/// The text is set after base.Add has stored the item and raised Changed, so handlers of
		/// that event still see the empty text.
		/// </summary>
		public virtual TItem Add( TKey key, string text ) {
			TItem item = base.Add( key );
			item.Text = text;
			return ( item );
		}

		public virtual TItem Add( TKey key, string text, System.Drawing.Image image ) {
			TItem item = base.Add( key, image );
			item.Text = text;
			return ( item );
		}

		
		/// <summary>
		/// Linear scan in list order; the first match wins and null means no item has this text.
		/// </summary>
		public virtual TItem ItemOfText( string text ) {
			TItem result = null;

			foreach ( TItem targetItem in this ) {
				if ( targetItem.Text == text ) {
					result = targetItem;
					break;
				}
			}

			return ( result );
		}

		public virtual string GetUniqueText( string prefixText ) {
			string unique = prefixText;
			// Repeats until no item carries the candidate, calling TextTools.IncrementIndexLabel
			// each time; a prefix nobody uses is returned as is.
			while ( ItemOfText( unique ) != null ) {
				unique = TextTools.IncrementIndexLabel( unique );;
			}
			return ( unique );
		}
		#endregion
	}
}
